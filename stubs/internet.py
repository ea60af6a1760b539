#!/usr/bin/env python3
"""Stand-in for the internet the program reaches: one local HTTP server, used as the program's
proxy (Options, Proxy: address 127.0.0.1, the port given here). It answers for three hosts:

- the sample sites (www.sample.test, www.other.test, new.sample.test, notitle.sample.test): the
  pages in SITE;
- the search engine (www.google.com/search?q=site:URL&start=N): ten results a page, computed from
  the indexed SITE pages under URL, in the entry format the title scan parses, with the
  next-page link while more remain;
- the sign-in service (signin.ebay.com): accepts the name:password pairs of accounts.txt.

Usage: python3 stubs/internet.py [port]   (default 8899)"""
import html, os, sys
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import urlsplit, parse_qs, quote

# address -> (title or None for a page without one, indexed by the search engine)
SITE = {
    "http://www.sample.test/": ("Sample Shop", True),
    "http://www.sample.test/about.html": ("About Sample Shop", True),
    "http://www.sample.test/contact.html": ("Contact Us", True),
    "http://www.sample.test/widgets/blue.html": ("Blue Widget", True),
    "http://www.sample.test/widgets/red.html": ("Red Widget", True),
    "http://www.sample.test/widgets/green.html": ("Green Widget", True),
    "http://www.sample.test/widgets/blue-large.html": ("Blue Widget", True),
    "http://www.sample.test/gadgets/a.html": ("Gadgets & Gizmos", True),
    "http://www.sample.test/gadgets/b.html": ("Gadget B", True),
    "http://www.sample.test/gadgets/c.html": ("Gadget C", True),
    "http://www.sample.test/gadgets/d.html": ("Gadget D", True),
    "http://www.sample.test/gadgets/e.html": ("Gadgets & Gizmos", True),
    "http://www.sample.test/news.html": ("Contact Us", True),
    "http://www.sample.test/widgets/blue-small.html": ("blue widget", True),
    "http://www.other.test/": ("Contact Us", True),
    "http://new.sample.test/": ("New Shop", False),
    "http://notitle.sample.test/": (None, True),
}
PER_PAGE = 10
ACCOUNTS = os.path.join(os.path.dirname(os.path.abspath(__file__)), "accounts.txt")


def page(address):
    title, _ = SITE[address]
    head = "<title>%s</title>" % html.escape(title) if title is not None else ""
    links = "".join('<a href="%s">%s</a><br>' % (a, a) for a in SITE if a.startswith(address) and a != address)
    return "<html><head>%s</head><body><h1>%s</h1>%s</body></html>" % (head, html.escape(title or ""), links)


def results(site, start):
    found = [a for a, (t, indexed) in SITE.items() if indexed and site and a.startswith(site)]
    shown = found[start:start + PER_PAGE]
    body = ['<html><head><title>site:%s - Search</title></head><body><ol>' % html.escape(site)]
    for a in shown:
        # The scan reads the link 7 characters after "<a" and the title 14 after "<b>".
        body.append('<li class="g"><a url=%s>%s</a> <b>Page title:%s</b></li>' % (a, a, html.escape(SITE[a][0] or "")))
    body.append("</ol>")
    if start + PER_PAGE < len(found):
        body.append('<a url=/search?q=site:%s&start=%d>Next</a>' % (quote(site), start + PER_PAGE))
    body.append("</body></html>")
    return "\n".join(body)


def signed_in(query):
    pair = "%s:%s" % (query.get("userid", [""])[0], query.get("pass", [""])[0])
    with open(ACCOUNTS) as f:
        return pair in (line.strip() for line in f)


class Handler(BaseHTTPRequestHandler):
    def do_GET(self):
        url = urlsplit(self.path)
        query = parse_qs(url.query)
        address = "%s://%s%s" % (url.scheme or "http", url.netloc or self.headers.get("Host", ""), url.path)
        if url.netloc == "www.google.com" and url.path == "/search":
            q = query.get("q", [""])[0]
            self.answer(200, results(q[5:] if q.startswith("site:") else "", int(query.get("start", ["0"])[0])))
        elif url.netloc == "signin.ebay.com":
            ok = signed_in(query)
            self.answer(200 if ok else 401, "<html><body>%s</body></html>" % ("Signed in" if ok else "Refused"))
        elif address in SITE:
            self.answer(200, page(address))
        else:
            self.answer(404, "<html><body>Not found</body></html>")

    def answer(self, status, text):
        data = text.encode("utf-8")
        self.send_response(status)
        self.send_header("Content-Type", "text/html; charset=utf-8")
        self.send_header("Content-Length", str(len(data)))
        self.end_headers()
        self.wfile.write(data)


if __name__ == "__main__":
    port = int(sys.argv[1]) if len(sys.argv) > 1 else 8899
    print("stand-in internet on 127.0.0.1:%d" % port, flush=True)
    ThreadingHTTPServer(("127.0.0.1", port), Handler).serve_forever()
