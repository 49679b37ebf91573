#!/usr/bin/env python3
"""Stand-in for the story site, which can't be reached from here. Serves index.php?page=N on
127.0.0.1 from a text file of stories, one a line, PER_PAGE to a page; it takes requests in proxy
form (the whole URL in the request line), so a client's http proxy can point at it.
Usage: site.py PORT STORIES_FILE (port 0 takes a free one); prints the port once it listens."""
import html, sys
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import parse_qs, urlsplit

PER_PAGE = 3
stories = open(sys.argv[2], encoding='utf-8').read().splitlines()


class Site(BaseHTTPRequestHandler):
    def do_GET(self):
        page = int(parse_qs(urlsplit(self.path).query).get('page', ['1'])[0])
        first = (page - 1) * PER_PAGE
        spans = ''.join(f'<span id="ls_contents-{k + 1}">{html.escape(stories[k])}</span>\n'
                        for k in range(first, min(first + PER_PAGE, len(stories))))
        body = f'<html><body><span id="page">Page {page}</span>\n{spans}</body></html>'.encode()
        self.send_response(200)
        self.send_header('Content-Type', 'text/html; charset=utf-8')
        self.send_header('Content-Length', str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def log_message(self, *args):
        pass


server = ThreadingHTTPServer(('127.0.0.1', int(sys.argv[1])), Site)
print(server.server_address[1], flush=True)
server.serve_forever()
