#!/usr/bin/env python3
"""Stand-in for the public NPI registry's search API (version 2.1), which can't be reached here.

Magic Fill (modMain.SearchNPI, called from Providers, the address screens and Practice) asks it
GET <its setting NpiRegistryUrl>&number=..&first_name=..&last_name=..&organization_name=..&city=..
&state=..&postal_code=..&limit=..&skip=.. and reads the JSON answer: results[].number,
enumeration_type, basic.*, addresses[] (address_purpose LOCATION / MAILING) and taxonomies[].code.

The providers come from a data file given at start, in the NPI file format that Admin > Import >
NPI Database (frmNPILoader) reads: comma separated, fields in quotes, a header row first, one
provider a row with (0-based) 0 NPI, 1 entity type (1 individual, 2 organization), 4 organization
name, 5 last, 6 first, 7 middle name, 8 prefix, 9 suffix, 10 credential, 20-27 mailing address
(line 1, line 2, city, state, postal code, country, telephone, fax), 28-35 practice location
address (same fields), 36 enumeration date, 37 last update, 41 gender, and from 47 on groups of
four: taxonomy code, licence number, licence state, primary switch (Y).

Each criterion given must match, as the registry does: number exactly; first_name, last_name
(individuals) and organization_name (organizations) without regard to case, whole or, with a
trailing *, as a prefix of at least two characters; city, state and postal_code against one of
the provider's addresses (a 5-digit postal code matches its ZIP+4 codes). limit (default 10, at
most 200) and skip page the matches. A request with no criterion gets the registry's error list.

    python3 npi_registry.py --data FILE [--port 8090]

Point PHX.exe at it with the setting NpiRegistryUrl = http://127.0.0.1:<port>/api/?version=2.1
"""
import argparse
import csv
import datetime
import json
import urllib.parse
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

CRITERIA = ('number', 'first_name', 'last_name', 'organization_name', 'city', 'state', 'postal_code')


def registry_date(text):
    """The file's MM/DD/YYYY as the registry's YYYY-MM-DD (other text as it is)."""
    try:
        return datetime.datetime.strptime(text, '%m/%d/%Y').strftime('%Y-%m-%d')
    except ValueError:
        return text


def phone(text):
    return '%s-%s-%s' % (text[:3], text[3:6], text[6:]) if len(text) == 10 and text.isdigit() else text


def address(f, start, purpose):
    line1, line2, city, state, postal, country, tel, fax = f[start:start + 8]
    if not line1:
        return None
    country = country or 'US'
    return {'address_purpose': purpose, 'address_type': 'DOM' if country == 'US' else 'FGN',
            'address_1': line1, 'address_2': line2, 'city': city, 'state': state, 'postal_code': postal,
            'country_code': country, 'telephone_number': phone(tel), 'fax_number': phone(fax)}


def provider(f):
    """One row of the file as the registry's result object."""
    f = [v.strip() for v in f] + [''] * max(0, 107 - len(f))
    individual = f[1] != '2'
    basic = {'enumeration_date': registry_date(f[36]), 'last_updated': registry_date(f[37]), 'status': 'A'}
    if individual:
        basic.update({'first_name': f[6], 'last_name': f[5], 'middle_name': f[7], 'name_prefix': f[8],
                      'name_suffix': f[9], 'credential': f[10], 'gender': f[41]})
    else:
        basic.update({'organization_name': f[4], 'authorized_official_last_name': f[42],
                      'authorized_official_first_name': f[43], 'authorized_official_middle_name': f[44],
                      'authorized_official_title_or_position': f[45],
                      'authorized_official_telephone_number': phone(f[46])})
    taxonomies = [{'code': f[i], 'license': f[i + 1], 'state': f[i + 2], 'primary': f[i + 3] == 'Y'}
                  for i in range(47, 107, 4) if f[i]]
    addresses = [a for a in (address(f, 28, 'LOCATION'), address(f, 20, 'MAILING')) if a]
    return {'number': f[0], 'enumeration_type': 'NPI-1' if individual else 'NPI-2', 'basic': basic,
            'addresses': addresses, 'taxonomies': taxonomies, 'identifiers': [], 'other_names': [], 'endpoints': []}


def read_providers(path):
    with open(path, encoding='utf-8-sig', errors='replace', newline='') as fh:
        rows = list(csv.reader(fh))
    return [provider(r) for r in rows[1:] if r and r[0].strip()]


def name_matches(asked, value):
    asked, value = asked.strip().upper(), (value or '').upper()
    if asked.endswith('*') and len(asked) > 2:
        return value.startswith(asked[:-1])
    return value == asked


def address_matches(q, a):
    if 'city' in q and a['city'].upper() != q['city'].strip().upper():
        return False
    if 'state' in q and a['state'].upper() != q['state'].strip().upper():
        return False
    if 'postal_code' in q:
        asked = q['postal_code'].strip().replace('-', '')
        if asked.endswith('*') and len(asked) > 2:
            return a['postal_code'].startswith(asked[:-1])
        return a['postal_code'] == asked or (len(asked) == 5 and a['postal_code'][:5] == asked)
    return True


def matches(q, p):
    if 'number' in q and p['number'] != q['number'].strip():
        return False
    for key in ('first_name', 'last_name'):
        if key in q and (p['enumeration_type'] != 'NPI-1' or not name_matches(q[key], p['basic'].get(key))):
            return False
    if 'organization_name' in q and (p['enumeration_type'] != 'NPI-2'
                                     or not name_matches(q['organization_name'], p['basic'].get('organization_name'))):
        return False
    if any(k in q for k in ('city', 'state', 'postal_code')):
        return any(address_matches(q, a) for a in p['addresses'])
    return True


def answer(query, providers):
    params = urllib.parse.parse_qs(query)
    q = {k: v[0] for k, v in params.items() if k in CRITERIA and v[0].strip()}
    if not q:
        return {'Errors': [{'description': 'No valid search criteria provided', 'field': 'generic', 'number': '04'}]}
    limit = min(200, max(1, int(params.get('limit', ['10'])[0] or 10)))
    skip = min(1000, max(0, int(params.get('skip', ['0'])[0] or 0)))
    found = [p for p in providers if matches(q, p)][skip:skip + limit]
    return {'result_count': len(found), 'results': found}


def handler(providers):
    class Handler(BaseHTTPRequestHandler):
        def do_GET(self):
            body = json.dumps(answer(urllib.parse.urlsplit(self.path).query, providers)).encode('utf-8')
            self.send_response(200)
            self.send_header('Content-Type', 'application/json')
            self.send_header('Content-Length', str(len(body)))
            self.end_headers()
            self.wfile.write(body)

        def log_message(self, fmt, *args):
            print('%s - %s' % (self.address_string(), fmt % args), flush=True)
    return Handler


def main():
    ap = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    ap.add_argument('--data', required=True)
    ap.add_argument('--port', type=int, default=8090)
    args = ap.parse_args()
    ThreadingHTTPServer(('127.0.0.1', args.port), handler(read_providers(args.data))).serve_forever()


if __name__ == '__main__':
    main()
