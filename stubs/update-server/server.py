#!/usr/bin/env python3
"""Stand-in for OpenBookmarks' update server (stubs/update-server); not the real server.

Serves over HTTP, on 127.0.0.1 and the port it is given:
  /OpenBookmarks.ini         as CheckForUpdates reads it: a [LatestVersion] line, then the
                             version; a [File] line, then the update's address on this server
  /OpenBookmarks-Update.exe  that update file: the bytes of PROGRAM (the built OpenBookmarks.exe
                             will do); without PROGRAM there is none, and it answers 404

    python3 server.py PORT [LATEST_VERSION [PROGRAM]]     (LATEST_VERSION defaults to 2.0.0.0)
"""
import sys
from http.server import BaseHTTPRequestHandler, HTTPServer

LATEST = sys.argv[2] if len(sys.argv) > 2 else "2.0.0.0"
PROGRAM = sys.argv[3] if len(sys.argv) > 3 else None


class Handler(BaseHTTPRequestHandler):
    def do_GET(self):
        host = self.headers.get("Host", "127.0.0.1")
        if self.path == "/OpenBookmarks.ini":
            body = f"[LatestVersion]\r\n{LATEST}\r\n[File]\r\nhttp://{host}/OpenBookmarks-Update.exe\r\n".encode()
        elif self.path == "/OpenBookmarks-Update.exe" and PROGRAM:
            with open(PROGRAM, "rb") as program:
                body = program.read()
        else:
            self.send_error(404)
            return
        self.send_response(200)
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


HTTPServer(("127.0.0.1", int(sys.argv[1])), Handler).serve_forever()
