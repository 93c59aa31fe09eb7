#!/usr/bin/env python3
# Stand-in for the outside geo look-up web service "Locator" (SOAP 1.1, namespace http://tempuri.org/)
# that the site's proxy Locator.Locator calls: GetLocationFromDomain(domain) -> LocationInfo
# (City, Region, Country, Latitude, Longitude). Answers from locations.tsv beside it: the row of the
# domain, else of its nearest parent (e.g. "de" for mail.example.de); no row gives an empty LocationInfo.
# Usage: locator.py [port]   (listens on 127.0.0.1 only)
import os, sys, re
from http.server import HTTPServer, BaseHTTPRequestHandler
from xml.sax.saxutils import escape

DATA = os.path.join(os.path.dirname(os.path.abspath(__file__)), 'locations.tsv')

def lookup(domain):
    rows = {}
    for line in open(DATA, encoding='utf-8'):
        if line.strip() and not line.startswith('#'):
            f = line.rstrip('\n').split('\t')
            rows[f[0].lower()] = f[1:]
    parts = domain.strip().lower().split('.')
    for i in range(len(parts)):
        if '.'.join(parts[i:]) in rows:
            return rows['.'.join(parts[i:])]
    return ['', '', '', '0', '0']

class Handler(BaseHTTPRequestHandler):
    def do_POST(self):
        body = self.rfile.read(int(self.headers.get('Content-Length', 0))).decode('utf-8')
        m = re.search(r'<(?:\w+:)?domain>([^<]*)</', body)
        if 'GetLocationFromDomain' not in self.headers.get('SOAPAction', '') or not m:
            self.send_error(400, 'GetLocationFromDomain(domain) only')
            return
        city, region, country, lat, lon = lookup(m.group(1))
        xml = ('<?xml version="1.0" encoding="utf-8"?><soap:Envelope xmlns:soap="http://schemas.xmlsoap.org/soap/envelope/">'
               '<soap:Body><GetLocationFromDomainResponse xmlns="http://tempuri.org/"><GetLocationFromDomainResult>'
               '<City>%s</City><Region>%s</Region><Country>%s</Country><Latitude>%s</Latitude><Longitude>%s</Longitude>'
               '</GetLocationFromDomainResult></GetLocationFromDomainResponse></soap:Body></soap:Envelope>'
               % (escape(city), escape(region), escape(country), lat, lon)).encode('utf-8')
        self.send_response(200)
        self.send_header('Content-Type', 'text/xml; charset=utf-8')
        self.send_header('Content-Length', str(len(xml)))
        self.end_headers()
        self.wfile.write(xml)

HTTPServer(('127.0.0.1', int(sys.argv[1]) if len(sys.argv) > 1 else 8095), Handler).serve_forever()
