#!/usr/bin/env python3
"""Stand-in for the program's update server (not to be had here).

Serves a folder laid out as <folder>/<version>/<setup file> (optionally notes.txt and an empty
file named MANDATORY beside it). GET <prefix>version-check.php answers, in the JSON that
modUpdateCheck parses, the newest version in the folder; GET <prefix><file name> sends that
version's file.

    python3 update_server.py --folder DIR [--port 8089] [--prefix /updates/]
"""
import argparse
import json
import os
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer


def newest(folder):
    versions = []
    for name in os.listdir(folder):
        try:
            versions.append((tuple(int(p) for p in name.split('.')), name))
        except ValueError:
            continue
    if not versions:
        return None
    version = max(versions)[1]
    path = os.path.join(folder, version)
    files = [f for f in os.listdir(path) if f not in ('notes.txt', 'MANDATORY')]
    notes = os.path.join(path, 'notes.txt')
    return {'version': version, 'filename': files[0] if files else '',
            'releaseNotes': open(notes, encoding='utf-8').read() if os.path.exists(notes) else '',
            'mandatory': os.path.exists(os.path.join(path, 'MANDATORY')), 'path': path}


def handler(folder, prefix):
    class Handler(BaseHTTPRequestHandler):
        def do_GET(self):
            entry = newest(folder)
            name = self.path.split('?')[0]
            if entry is None or not name.startswith(prefix):
                return self.send_error(404)
            name = name[len(prefix):]
            if name == 'version-check.php':
                body = json.dumps({k: v for k, v in entry.items() if k != 'path'}).encode()
                kind = 'application/json'
            elif name == entry['filename']:
                with open(os.path.join(entry['path'], name), 'rb') as f:
                    body = f.read()
                kind = 'application/octet-stream'
            else:
                return self.send_error(404)
            self.send_response(200)
            self.send_header('Content-Type', kind)
            self.send_header('Content-Length', str(len(body)))
            self.end_headers()
            self.wfile.write(body)
    return Handler


if __name__ == '__main__':
    parser = argparse.ArgumentParser()
    parser.add_argument('--folder', required=True)
    parser.add_argument('--port', type=int, default=8089)
    parser.add_argument('--prefix', default='/updates/')
    args = parser.parse_args()
    ThreadingHTTPServer(('127.0.0.1', args.port), handler(args.folder, args.prefix)).serve_forever()
