#!/usr/bin/env python3
# Stands in for Google's servers on 127.0.0.1:8093: OAuth 2 sign-in (/o/oauth2/v2/auth, /token, /oauth2/v3/userinfo),
# the Gmail API (users/{user}/messages list and get) and the Calendar API (events insert and get), as the Google.Apis
# clients call them once their base address points here (both under "/", Gmail paths start with the user, Calendar's
# with "calendars/"). Sign-in consents at once for the login_hint user; clients are GOOGLE_CLIENTS ("id:secret,...").
# Every API call needs a bearer token this server issued. A user's mailbox is the mail kept by the SMTP sink
# (SMTP_SINK_DIR): messages to the user are INBOX, from the user SENT. Tokens and events live in GOOGLE_STATE.
import base64, email, email.policy, gzip, json, os, re, secrets, sys, threading, time, datetime
from urllib.parse import urlparse, parse_qs, urlencode, unquote
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

PORT = int(os.environ.get("GOOGLE_PORT", "8093"))
STATE = os.environ.get("GOOGLE_STATE", "/tmp/google-state.json")
SINK = os.environ.get("SMTP_SINK_DIR", "/tmp/smtp-sink")
CLIENTS = dict(c.split(":", 1) for c in os.environ.get("GOOGLE_CLIENTS", "local-client:local-secret").split(",") if ":" in c)
lock = threading.Lock()


def load():
    try:
        with open(STATE) as f:
            return json.load(f)
    except (OSError, ValueError):
        return {"codes": {}, "refresh": {}, "access": {}, "events": {}}


def b64url(data):  # padded, as GoogleAPISync decodes it (Convert.FromBase64String after mapping -_ to +/)
    return base64.urlsafe_b64encode(data).decode()


def mailbox(user):
    """The sink's messages that the user sent or received, newest first."""
    out = []
    if not os.path.isdir(SINK):
        return out
    for name in os.listdir(SINK):
        if not name.endswith(".eml"):
            continue
        path = os.path.join(SINK, name)
        with open(path, "rb") as f:
            msg = email.message_from_binary_file(f, policy=email.policy.compat32)
        rcpts = [a.strip().lower() for a in (msg.get("X-Sink-Rcpt-To") or "").split(",")]
        sender = (msg.get("X-Sink-Mail-From") or "").strip().lower()
        label = "SENT" if sender == user.lower() else "INBOX" if user.lower() in rcpts else None
        if label:
            out.append((name[:-4], os.path.getmtime(path), label, msg))
    return sorted(out, key=lambda m: -m[1])


def parse_day(text):
    for fmt in ("%m/%d/%Y", "%Y/%m/%d", "%Y-%m-%d"):
        try:
            return datetime.datetime.strptime(text, fmt).timestamp()
        except ValueError:
            pass
    return None


def matches(q, mtime):
    for op, value in re.findall(r"(after|before):(\S+)", q or ""):
        day = parse_day(value)
        if day is not None and ((op == "after" and mtime < day) or (op == "before" and mtime >= day)):
            return False
    return True


def part(msg):
    body = msg.get_payload(decode=True) if not msg.is_multipart() else None
    p = {"mimeType": msg.get_content_type(), "headers": [{"name": k, "value": str(v)} for k, v in msg.items() if not k.startswith("X-Sink-")],
         "body": {"size": len(body or b""), "data": b64url(body) if body else None}}
    if msg.is_multipart():
        p["parts"] = [part(m) for m in msg.get_payload()]
        p["body"] = {"size": 0}
    return p


class Handler(BaseHTTPRequestHandler):
    def do_GET(self): self.route("GET")
    def do_POST(self): self.route("POST")

    def route(self, method):
        url = urlparse(self.path)
        q = {k: v[0] for k, v in parse_qs(url.query).items()}
        raw = self.rfile.read(int(self.headers.get("Content-Length") or 0))
        if self.headers.get("Content-Encoding") == "gzip":
            raw = gzip.decompress(raw)
        with lock:
            state = load()
            code, reply, headers = self.dispatch(method, url.path, q, raw, state)
            with open(STATE, "w") as f:
                json.dump(state, f)
        self.answer(code, reply, headers)

    def dispatch(self, method, path, q, raw, state):
        if path == "/o/oauth2/v2/auth":
            if q.get("client_id") not in CLIENTS or not q.get("redirect_uri") or not q.get("login_hint"):
                return 400, {"error": "invalid_request"}, {}
            code = secrets.token_urlsafe(16)
            state["codes"][code] = {"email": q["login_hint"], "client_id": q["client_id"], "scope": q.get("scope", "")}
            sep = "&" if "?" in q["redirect_uri"] else "?"
            return 302, None, {"Location": q["redirect_uri"] + sep + urlencode({"code": code, "state": q.get("state", "")})}
        if path == "/token" and method == "POST":
            form = {k: v[0] for k, v in parse_qs(raw.decode()).items()}
            if CLIENTS.get(form.get("client_id")) != form.get("client_secret"):
                return 401, {"error": "invalid_client"}, {}
            if form.get("grant_type") == "authorization_code":
                grant = state["codes"].pop(form.get("code", ""), None)
                if not grant:
                    return 400, {"error": "invalid_grant"}, {}
                refresh = secrets.token_urlsafe(24)
                state["refresh"][refresh] = grant
            elif form.get("grant_type") == "refresh_token":
                refresh = form.get("refresh_token", "")
                grant = state["refresh"].get(refresh)
                if not grant or grant["client_id"] != form["client_id"]:
                    return 400, {"error": "invalid_grant", "error_description": "Token has been expired or revoked."}, {}
                refresh = None
            else:
                return 400, {"error": "unsupported_grant_type"}, {}
            access = secrets.token_urlsafe(24)
            state["access"][access] = {"email": grant["email"], "exp": time.time() + 3600}
            reply = {"access_token": access, "expires_in": 3600, "token_type": "Bearer", "scope": grant["scope"]}
            if refresh:
                reply["refresh_token"] = refresh
            return 200, reply, {}
        auth = self.headers.get("Authorization", "")
        tok = state["access"].get(auth[7:]) if auth.startswith("Bearer ") else None
        if not tok or tok["exp"] < time.time():
            return 401, {"error": {"code": 401, "message": "Request had invalid authentication credentials."}}, {}
        user = tok["email"]
        if path == "/oauth2/v3/userinfo":
            return 200, {"email": user, "email_verified": True}, {}
        parts = [unquote(p) for p in path.strip("/").split("/")]
        if parts[0] == "calendars" and len(parts) >= 3 and parts[2] == "events":
            events = state["events"].setdefault(user, {})
            if method == "POST" and len(parts) == 3:
                ev = json.loads(raw or b"{}")
                if not (ev.get("start") and ev.get("end")):
                    return 400, {"error": {"code": 400, "message": "Missing time range."}}, {}
                ev.update(id=secrets.token_hex(10), status="confirmed", kind="calendar#event", organizer={"email": user, "self": True})
                events[ev["id"]] = ev
                return 200, ev, {}
            if method == "GET" and len(parts) == 4 and parts[3] in events:
                return 200, events[parts[3]], {}
            return 404, {"error": {"code": 404, "message": "Not Found"}}, {}
        if len(parts) >= 2 and parts[1] == "messages":
            if parts[0] not in ("me", user):
                return 403, {"error": {"code": 403, "message": "Delegation denied for " + user}}, {}
            box = mailbox(user)
            if len(parts) == 2:
                found = [{"id": m[0], "threadId": m[0]} for m in box if matches(q.get("q"), m[1])][:int(q.get("maxResults", 100))]
                return 200, {"messages": found, "resultSizeEstimate": len(found)} if found else {"resultSizeEstimate": 0}, {}
            m = next((m for m in box if m[0] == parts[2]), None)
            if not m:
                return 404, {"error": {"code": 404, "message": "Requested entity was not found."}}, {}
            return 200, {"id": m[0], "threadId": m[0], "labelIds": [m[2]], "internalDate": str(int(m[1] * 1000)),
                         "snippet": "", "payload": part(m[3])}, {}
        return 404, {"error": {"code": 404, "message": "Not Found"}}, {}

    def answer(self, code, obj, headers):
        body = json.dumps(obj).encode() if obj is not None else b""
        self.send_response(code)
        for k, v in headers.items():
            self.send_header(k, v)
        self.send_header("Content-Type", "application/json")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def log_message(self, fmt, *args):
        sys.stderr.write("%s\n" % (fmt % args))


if __name__ == "__main__":
    ThreadingHTTPServer(("127.0.0.1", PORT), Handler).serve_forever()
