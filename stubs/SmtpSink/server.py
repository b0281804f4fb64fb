#!/usr/bin/env python3
# Stands in for the outgoing mail server: an SMTP sink on 127.0.0.1:2525 that accepts every message and keeps it as
# <SMTP_SINK_DIR>/<n>.eml (default /tmp/smtp-sink), the envelope in X-Sink-Mail-From / X-Sink-Rcpt-To headers on top,
# so that mail jobs can be checked. AUTH (PLAIN, LOGIN, XOAUTH2) is accepted as offered; nothing is relayed.
import os, socketserver, threading, itertools, time

PORT = int(os.environ.get("SMTP_SINK_PORT", "2525"))
DIR = os.environ.get("SMTP_SINK_DIR", "/tmp/smtp-sink")
os.makedirs(DIR, exist_ok=True)
counter = itertools.count(1)
lock = threading.Lock()


class Session(socketserver.StreamRequestHandler):
    def say(self, line):
        self.wfile.write((line + "\r\n").encode())

    def handle(self):
        self.say("220 localhost SMTP sink ready")
        sender, rcpts = None, []
        while True:
            raw = self.rfile.readline()
            if not raw:
                return
            line = raw.decode("utf-8", "replace").rstrip("\r\n")
            cmd = line[:4].upper()
            if cmd == "EHLO":
                self.wfile.write(b"250-localhost\r\n250-8BITMIME\r\n250-SIZE 52428800\r\n250 AUTH PLAIN LOGIN XOAUTH2\r\n")
            elif cmd == "HELO":
                self.say("250 localhost")
            elif cmd == "AUTH":
                parts = line.split()
                if len(parts) == 2 and parts[1].upper() == "LOGIN":
                    self.say("334 VXNlcm5hbWU6"); self.rfile.readline()
                    self.say("334 UGFzc3dvcmQ6"); self.rfile.readline()
                elif len(parts) == 2:
                    self.say("334 "); self.rfile.readline()
                self.say("235 2.7.0 Authentication successful")
            elif line.upper().startswith("MAIL FROM:"):
                sender, rcpts = line[10:].strip().strip("<>").split(">")[0], []
                self.say("250 OK")
            elif line.upper().startswith("RCPT TO:"):
                if sender is None:
                    self.say("503 MAIL first"); continue
                rcpts.append(line[8:].strip().strip("<>").split(">")[0])
                self.say("250 OK")
            elif cmd == "DATA":
                if not rcpts:
                    self.say("503 RCPT first"); continue
                self.say("354 End data with <CR><LF>.<CR><LF>")
                data = []
                while True:
                    l = self.rfile.readline()
                    if not l or l in (b".\r\n", b".\n"):
                        break
                    data.append(l[1:] if l.startswith(b"..") else l)
                with lock:
                    name = os.path.join(DIR, "%d-%05d.eml" % (int(time.time()), next(counter)))
                head = ("X-Sink-Mail-From: %s\r\nX-Sink-Rcpt-To: %s\r\n" % (sender, ", ".join(rcpts))).encode()
                with open(name + ".part", "wb") as f:
                    f.write(head + b"".join(data))
                os.rename(name + ".part", name)
                sender, rcpts = None, []
                self.say("250 OK queued as " + os.path.basename(name))
            elif cmd == "RSET":
                sender, rcpts = None, []
                self.say("250 OK")
            elif cmd == "NOOP":
                self.say("250 OK")
            elif cmd == "QUIT":
                self.say("221 Bye")
                return
            else:
                self.say("502 Command not implemented")


class Server(socketserver.ThreadingTCPServer):
    allow_reuse_address = True
    daemon_threads = True


if __name__ == "__main__":
    Server(("127.0.0.1", PORT), Session).serve_forever()
