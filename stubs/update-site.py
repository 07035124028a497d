#!/usr/bin/env python3
# 代役：作者のウェブサイト（ここでは入手できない）。バージョンアップ確認のページだけを 127.0.0.1 で返す。
# プログラムは http_proxy=http://127.0.0.1:ポート でここに来る（コードの URL はそのまま）。
# 使い方: python3 stubs/update-site.py [ポート 8631] [最新バージョン 1.1.0.0]
import sys
from http.server import BaseHTTPRequestHandler, HTTPServer
from urllib.parse import urlsplit

port = int(sys.argv[1]) if len(sys.argv) > 1 else 8631
version = sys.argv[2] if len(sys.argv) > 2 else "1.1.0.0"


class UpdatePage(BaseHTTPRequestHandler):
    def do_GET(self):
        if not urlsplit(self.path).path.endswith("/update/ORCA_Room_Rate.html"):
            self.send_error(404)
            return
        body = f"<html><body>最新バージョン {version}</body></html>".encode()
        self.send_response(200)
        self.send_header("Content-Type", "text/html; charset=utf-8")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


HTTPServer(("127.0.0.1", port), UpdatePage).serve_forever()
