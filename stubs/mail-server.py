#!/usr/bin/env python3
"""Stand-in for the internet, the mail server and the update site, served as an HTTP proxy.

Usage: mail-server.py PORT MAILBOX_JSON CURRENT_VERSION

The mailbox file is read anew on each request:
{"user": "...", "password": "...",
 "messages": [{"id": "...", "from_name": "...", "from_email": "...", "subject": "...",
               "summary": "...", "received": "2026-12-15T09:30:00Z", "unread": true}]}
"""
import base64
import json
import sys
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from xml.sax.saxutils import escape

CONNECTION_URL = "http://www.google.com/"
FEED_URL = "http://mail.google.com/mail/feed/atom"
VERSION_URL = "http://updates.example/version/versioncheck.php"


def feed(mailbox):
    unread = [m for m in mailbox.get("messages", []) if m.get("unread")]
    entries = "".join(
        "<entry><title>%s</title><summary>%s</summary><issued>%s</issued><id>%s</id>"
        "<author><name>%s</name><email>%s</email></author></entry>"
        % tuple(escape(str(m.get(k, ""))) for k in
                ("subject", "summary", "received", "id", "from_name", "from_email"))
        for m in unread)
    return ('<?xml version="1.0" encoding="UTF-8"?>'
            '<feed version="0.3" xmlns="http://purl.org/atom/ns#">'
            "<title>Inbox for %s</title><fullcount>%d</fullcount>%s</feed>"
            % (escape(mailbox.get("user", "")), len(unread), entries))


def app_version(version):
    return ('<?xml version="1.0" encoding="utf-8"?>'
            '<AppVersion xmlns:xsi="http://www.w3.org/2001/XMLSchema-instance" '
            'xmlns:xsd="http://www.w3.org/2001/XMLSchema">'
            "<CurrentVersion>%s</CurrentVersion>"
            "<DownloadLink>http://mailnotifier.example</DownloadLink>"
            "<AppName>EVRARO Gmail</AppName>"
            "<ReleaseDate>2026-12-01T00:00:00</ReleaseDate></AppVersion>" % escape(version))


class Handler(BaseHTTPRequestHandler):
    def do_GET(self):
        if self.path == CONNECTION_URL:
            self.reply(200, "text/html", "<html></html>")
        elif self.path == FEED_URL:
            with open(self.server.mailbox_file, encoding="utf-8") as f:
                mailbox = json.load(f)
            expected = "Basic " + base64.b64encode(
                ("%s:%s" % (mailbox.get("user", ""), mailbox.get("password", ""))).encode()).decode()
            if self.headers.get("Authorization") != expected:
                self.reply(401, "text/html", "<html>Unauthorized</html>",
                           {"WWW-Authenticate": 'Basic realm="New mail feed"'})
            else:
                self.reply(200, "application/atom+xml", feed(mailbox))
        elif self.path == VERSION_URL:
            self.reply(200, "text/xml", app_version(self.server.current_version))
        else:
            self.reply(404, "text/html", "<html>Not found</html>")

    def reply(self, status, content_type, body, headers=None):
        data = body.encode("utf-8")
        self.send_response(status)
        self.send_header("Content-Type", content_type + "; charset=utf-8")
        self.send_header("Content-Length", str(len(data)))
        for name, value in (headers or {}).items():
            self.send_header(name, value)
        self.end_headers()
        self.wfile.write(data)

    def log_message(self, format, *args):
        sys.stderr.write("mail-server: %s\n" % (format % args))


def main():
    port, mailbox_file, version = int(sys.argv[1]), sys.argv[2], sys.argv[3]
    server = ThreadingHTTPServer(("127.0.0.1", port), Handler)
    server.mailbox_file = mailbox_file
    server.current_version = version
    server.serve_forever()


if __name__ == "__main__":
    main()
