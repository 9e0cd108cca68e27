"""Stand-in for the maker's web site: not the real site. A small HTTP server on 127.0.0.1 that
answers a request for any host with the file of the same name from a folder (by default the one
beside this file); the program's fixed addresses reach it through http_proxy. Each request is
logged on standard error.  Usage: python3 server.py PORT [FOLDER]"""
import functools, http.server, os, sys, urllib.parse


class Site(http.server.SimpleHTTPRequestHandler):
    def translate_path(self, path):
        # Through a proxy the request names the whole address: only its path names the file.
        return super().translate_path(urllib.parse.urlsplit(path).path)


folder = sys.argv[2] if len(sys.argv) > 2 else os.path.join(os.path.dirname(os.path.abspath(__file__)), "www")
http.server.ThreadingHTTPServer(("127.0.0.1", int(sys.argv[1])), functools.partial(Site, directory=folder)).serve_forever()
