#!/usr/bin/env python3
"""Stand-in for the maker's update web server (www.typing-tool.example / www.updates.example),
which can't be had here. CyvoRia's Check for update downloads /files/version.txt and frmUpdate
downloads /files/cyvoriasetup.exe from it. This small server listens on 127.0.0.1 and answers those
two paths for any host with the files of the same names in FOLDER, so it works as the HTTP proxy the
program is pointed at by the setting http_proxy=http://127.0.0.1:PORT (Mono's WebClient honours it).

    python3 stubs/update-server/update_server.py PORT FOLDER
"""
import os
import sys
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import urlsplit

PORT, FOLDER = int(sys.argv[1]), sys.argv[2]


class Handler(BaseHTTPRequestHandler):
    def do_GET(self):
        path = urlsplit(self.path).path
        name = next((n for n in ("version.txt", "cyvoriasetup.exe") if path.endswith("/files/" + n)), None)
        if name is None:
            self.send_error(404)
            return
        with open(os.path.join(FOLDER, name), "rb") as f:
            body = f.read()
        self.send_response(200)
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def log_message(self, fmt, *args):
        sys.stderr.write("update stand-in: %s\n" % (fmt % args))


if __name__ == "__main__":
    ThreadingHTTPServer(("127.0.0.1", PORT), Handler).serve_forever()
