#!/usr/bin/env python3
"""Stand-in for Daldeto's update server: serves MPSinfo.html, Msg.html and Expired.html from the
folder named on the command line, on 127.0.0.1 at the port given after it (8765 by default).
It also answers proxy-form requests (GET http://updates.example/Msg.html), so Daldeto reaches it
with http_proxy=http://127.0.0.1:PORT; a file that is not there gets 404."""
import functools, http.server, sys, urllib.parse


class Handler(http.server.SimpleHTTPRequestHandler):
    def translate_path(self, path):
        return super().translate_path(urllib.parse.urlsplit(path).path)


port = int(sys.argv[2]) if len(sys.argv) > 2 else 8765
http.server.HTTPServer(("127.0.0.1", port), functools.partial(Handler, directory=sys.argv[1])).serve_forever()
