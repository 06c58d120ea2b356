#!/usr/bin/env python3
# Stand-in for the licence (activation) server that SerialKeyForm's "Internet" link posts CDNo and
# ProductKey to. It always refuses, in the reply format the form parses (name=message|...).
# It listens on loopback only and serves as the HTTP proxy named in stubs/activation.config, the
# exe's config on this platform, so the form's request reaches it without a changed URL.
# Start: python3 stubs/activation_server.py [port]   (default 8642)
import sys
from http.server import BaseHTTPRequestHandler, HTTPServer


class Refuse(BaseHTTPRequestHandler):
    def do_POST(self):
        self.rfile.read(int(self.headers.get("Content-Length") or 0))
        body = b"Error=Activation refused: this server issues no serial keys.|"
        self.send_response(200)
        self.send_header("Content-Type", "text/plain")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    do_GET = do_POST


HTTPServer(("127.0.0.1", int(sys.argv[1]) if len(sys.argv) > 1 else 8642), Refuse).serve_forever()
