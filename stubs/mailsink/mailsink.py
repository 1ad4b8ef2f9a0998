#!/usr/bin/env python3
"""Stand-in for the mail server the program sends through (System.Net.Mail to the SmtpHost/SmtpPort settings).

A minimal SMTP receiver on 127.0.0.1: each message it accepts is written as a .eml file into the folder given
(default run/mail). It relays nothing.
    python3 stubs/mailsink/mailsink.py [folder] [port]
"""
import os, socketserver, sys, time

FOLDER = sys.argv[1] if len(sys.argv) > 1 else os.path.join(os.path.dirname(__file__), "..", "..", "run", "mail")
PORT = int(sys.argv[2]) if len(sys.argv) > 2 else 2525


class Session(socketserver.StreamRequestHandler):
    def reply(self, line):
        self.wfile.write((line + "\r\n").encode())

    def handle(self):
        self.reply("220 localhost mail sink")
        sender, rcpts = "", []
        while True:
            line = self.rfile.readline()
            if not line:
                return
            cmd = line.decode("utf-8", "replace").strip()
            verb = cmd[:4].upper()
            if verb in ("HELO", "EHLO"):
                self.reply("250 localhost")
            elif verb == "MAIL":
                sender, rcpts = cmd[10:].strip(), []
                self.reply("250 OK")
            elif verb == "RCPT":
                rcpts.append(cmd[8:].strip())
                self.reply("250 OK")
            elif verb == "DATA":
                self.reply("354 End data with <CR><LF>.<CR><LF>")
                body = []
                while True:
                    data = self.rfile.readline()
                    if not data or data.rstrip(b"\r\n") == b".":
                        break
                    body.append(data[1:] if data.startswith(b"..") else data)
                os.makedirs(FOLDER, exist_ok=True)
                name = os.path.join(FOLDER, "%d-%d.eml" % (time.time() * 1000, os.getpid()))
                with open(name, "wb") as f:
                    f.write(("X-Sender: %s\r\nX-Recipients: %s\r\n" % (sender, ", ".join(rcpts))).encode())
                    f.writelines(body)
                self.reply("250 OK")
            elif verb == "QUIT":
                self.reply("221 Bye")
                return
            else:
                self.reply("250 OK")


class Server(socketserver.ThreadingTCPServer):
    allow_reuse_address = True
    daemon_threads = True


if __name__ == "__main__":
    Server(("127.0.0.1", PORT), Session).serve_forever()
