#!/usr/bin/env python3
"""Stand-in for the maker's update web server (www.typing-tool.example / www.updates.example),
which can't be had here. CyvoRia's Check for update downloads /files/version.txt and frmUpdate
downloads /files/cyvoriasetup.exe from it. This small server listens on 127.0.0.1 and answers those
two paths for any host, so it works as the HTTP proxy the program is pointed at by the setting
http_proxy=http://127.0.0.1:PORT (Mono's WebClient honours it); no code of the program changes.

    python3 stubs/update-server/update_server.py [PORT [VERSION]]     (defaults: 8765, 2.0.0.0)

version.txt holds VERSION; cyvoriasetup.exe is a placeholder file (there is no real setup here).
"""
import sys
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import urlsplit

PORT = int(sys.argv[1]) if len(sys.argv) > 1 else 8765
VERSION = sys.argv[2] if len(sys.argv) > 2 else "2.0.0.0"
SETUP = b"CyvoRia setup placeholder served by the update stand-in.\r\n" * 4096


class Handler(BaseHTTPRequestHandler):
    def do_GET(self):
        path = urlsplit(self.path).path
        if path.endswith("/files/version.txt"):
            body, kind = VERSION.encode("ascii"), "text/plain"
        elif path.endswith("/files/cyvoriasetup.exe"):
            body, kind = SETUP, "application/octet-stream"
        else:
            self.send_error(404)
            return
        self.send_response(200)
        self.send_header("Content-Type", kind)
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def log_message(self, fmt, *args):
        sys.stderr.write("update stand-in: %s\n" % (fmt % args))


if __name__ == "__main__":
    ThreadingHTTPServer(("127.0.0.1", PORT), Handler).serve_forever()
