#!/usr/bin/env python3
"""Stand-in for the eligibility clearing house (real-time 270/271), which can't be had here.

Listens on 127.0.0.1 and answers each POST that carries an X12 270 (the raw 270 as the body, or
the form field wsRequest=<270> as frmEligibility posts it) with an HTML part
("<!DOCTYPE HTML>...</html>") followed by an X12 271, as GetHTMLPart / Get271Part read them.
The 271 is built from the request: its payer (NM1*PR), provider (NM1*1P), trace (TRN), subscriber
(NM1*IL, DMG) and service types (EQ), and from a coverage file given at start. Each line of the
coverage file (tab or comma separated, '#' starts a comment) names a member the payer covers:

    subscriber id, last name, first name, plan name, co-pay, effective date (CCYYMMDD)

A subscriber whose id (and last name, when the line gives one) is in the file gets active
coverage (EB*1) for each service type asked, with the plan and co-pay; any other gets EB*6
(inactive). The file is read again on every request.

    python3 eligibility_server.py --coverage FILE [--port 8270]

The address of the EDI connection's 270 row (EDI Connections screen) points at
http://127.0.0.1:<port>/.
"""
import argparse
import datetime
import html
import re
import urllib.parse
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer


def read_coverage(path):
    members = {}
    with open(path, encoding='utf-8') as f:
        for line in f:
            line = line.split('#', 1)[0].strip()
            if not line:
                continue
            parts = [p.strip() for p in re.split(r'[\t,]', line)]
            parts += [''] * (6 - len(parts))
            members[parts[0].upper()] = {'last': parts[1].upper(), 'first': parts[2].upper(), 'plan': parts[3],
                                         'copay': parts[4], 'effective': parts[5]}
    return members


def segments(x12):
    """The 270's segments as lists of elements, with its element and repetition separators."""
    x12 = x12.replace('\r', '').replace('\n', '').strip()
    start = x12.find('ISA')
    if start < 0:
        raise ValueError('no ISA segment in the request')
    x12 = x12[start:]
    element = x12[3]
    repetition = x12.split(element)[11] if len(x12.split(element)) > 11 else '^'
    terminator = '~' if '~' in x12 else x12[105]
    return [s.split(element) for s in x12.split(terminator) if s.strip()], element, repetition, terminator


def field(segs, seg_id, qualifier, index):
    for s in segs:
        if s[0] == seg_id and (qualifier is None or (len(s) > 1 and s[1] == qualifier)):
            return s[index] if len(s) > index else ''
    return ''


def answer(x12, members):
    segs, el, rep, term = segments(x12)
    isa = next(s for s in segs if s[0] == 'ISA')
    control = isa[13] if len(isa) > 13 else '000000001'
    group = field(segs, 'GS', None, 6) or '1'
    payer_name, payer_id = field(segs, 'NM1', 'PR', 3), field(segs, 'NM1', 'PR', 9)
    prov = next((s for s in segs if s[0] == 'NM1' and s[1] == '1P'), ['NM1', '1P', '1', '', '', '', '', '', 'XX', ''])
    trace = field(segs, 'TRN', '1', 2)
    last, first, middle = field(segs, 'NM1', 'IL', 3), field(segs, 'NM1', 'IL', 4), field(segs, 'NM1', 'IL', 5)
    member_id = field(segs, 'NM1', 'IL', 9)
    dob, gender = field(segs, 'DMG', 'D8', 2), field(segs, 'DMG', 'D8', 3)
    services = (field(segs, 'EQ', None, 1) or '30').split(rep)
    member = members.get(member_id.upper())
    if member and member['last'] and member['last'] != last.upper():
        member = None

    now = datetime.datetime.now()
    body = [
        ['BHT', '0022', '11', trace or group, now.strftime('%Y%m%d'), now.strftime('%H%M')],
        ['HL', '1', '', '20', '1'],
        ['NM1', 'PR', '2', payer_name, '', '', '', '', 'PI', payer_id],
        ['HL', '2', '1', '21', '1'],
        prov,
        ['HL', '3', '2', '22', '0'],
        ['TRN', '2', trace, '9STANDIN01'],
        ['NM1', 'IL', '1', last, first, middle, '', '', 'MI', member_id],
    ]
    if dob:
        body.append(['DMG', 'D8', dob, gender])
    if member:
        if member['effective']:
            body.append(['DTP', '346', 'D8', member['effective']])
        for code in services:
            body.append(['EB', '1', 'IND', code, '', member['plan']])
        if member['copay']:
            body.append(['EB', 'B', 'IND', services[0], '', member['plan'], '27', member['copay'], '', '', '', '', 'Y'])
    else:
        for code in services:
            body.append(['EB', '6', 'IND', code])
        body.append(['MSG', 'No coverage on file for this subscriber'])
    st = [['ST', '271', control[-4:].rjust(4, '0'), '005010X279A1']] + body
    st.append(['SE', str(len(st) + 1), st[0][2]])
    gs = ['GS', 'HB', 'RECEIVERID', 'SUBMITTERID', now.strftime('%Y%m%d'), now.strftime('%H%M'), group, 'X', '005010X279A1']
    isa_out = ['ISA', '00', ' ' * 10, '00', ' ' * 10, 'ZZ', 'RECEIVERID'.ljust(15), 'ZZ', 'SUBMITTERID'.ljust(15),
               now.strftime('%y%m%d'), now.strftime('%H%M'), rep, '00501', control, '0', 'P', ':']
    x271 = ''.join(el.join(s) + term + '\r\n' for s in [isa_out, gs] + st + [['GE', '1', group], ['IEA', '1', control]])

    status = 'Active coverage' if member else 'No active coverage'
    rows = ''.join('<tr><td>%s</td><td>%s</td></tr>' % (html.escape(k), html.escape(v)) for k, v in [
        ('Payer', '%s (%s)' % (payer_name, payer_id)), ('Subscriber', '%s, %s %s' % (last, first, middle)),
        ('Member ID', member_id), ('Status', status), ('Plan', member['plan'] if member else ''),
        ('Co-pay', member['copay'] if member else ''), ('Service types', ', '.join(services))])
    page = ('<!DOCTYPE HTML><html><head><title>Eligibility</title></head><body><h2>%s</h2><table>%s</table></body></html>'
            % (html.escape(status), rows))
    return page + '\r\n' + x271


def request_270(raw):
    text = raw.decode('utf-8', 'replace')
    if 'wsRequest=' in text:
        # frmEligibility posts the fields URL-encoded: the 270 is the wsRequest field, decoded.
        return urllib.parse.unquote_plus(text.split('wsRequest=', 1)[1].split('&', 1)[0])
    if text.lstrip().startswith('ISA'):
        return text
    return urllib.parse.unquote_plus(text)


def handler(coverage):
    class Handler(BaseHTTPRequestHandler):
        def do_POST(self):
            raw = self.rfile.read(int(self.headers.get('Content-Length') or 0))
            try:
                out, code = answer(request_270(raw), read_coverage(coverage)).encode('utf-8'), 200
            except Exception as ex:  # a request the stand-in can't read: the error as plain text
                out, code = ('Could not read the 270: %s' % ex).encode('utf-8'), 400
            self.send_response(code)
            self.send_header('Content-Type', 'text/plain; charset=utf-8')
            self.send_header('Content-Length', str(len(out)))
            self.end_headers()
            self.wfile.write(out)

        def log_message(self, fmt, *args):
            print('%s - %s' % (self.address_string(), fmt % args), flush=True)
    return Handler


def main():
    ap = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    ap.add_argument('--coverage', required=True)
    ap.add_argument('--port', type=int, default=8270)
    args = ap.parse_args()
    ThreadingHTTPServer(('127.0.0.1', args.port), handler(args.coverage)).serve_forever()


if __name__ == '__main__':
    main()
