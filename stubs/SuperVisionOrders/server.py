#!/usr/bin/env python3
# Stands in for SuperVision's REST order service (POST .../Request/sver/Orders/CreateOrder) on 127.0.0.1:8090.
# It checks an order the way ProductRequest sends it and answers as ProductResponse reads it: every accepted order
# gets its own external reference, the request's quoteback (and externalReference, if given) is echoed back,
# and an order that lacks what SuperVision needs is refused with responseErrors. Orders are kept in orders.jsonl.
import json, os, sys, itertools, datetime
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

PORT = int(os.environ.get("SUPERVISION_ORDERS_PORT", "8090"))
LOG = os.environ.get("SUPERVISION_ORDERS_LOG", "/tmp/supervision-orders.jsonl")
seq = itertools.count(int(datetime.datetime.now().timestamp()))
DRIVER_FIELDS = ["licenseNumber", "licenseState", "reportType", "firstName", "lastName", "birthDate", "quoteback"]


def check(order):
    errors = []
    if not order.get("username") or not order.get("password"):
        errors.append(("AUTH", "Username and password are required."))
    details = order.get("requestDetails") or {}
    client = details.get("requestClientData") or {}
    if not client.get("clientID"):
        errors.append(("CLIENT", "requestClientData.clientID is required."))
    drivers = details.get("requestDriverData") or []
    if not drivers:
        errors.append(("DRIVER", "requestDriverData must hold at least one driver."))
    for i, d in enumerate(drivers):
        for f in DRIVER_FIELDS:
            if not str(d.get(f) or "").strip():
                errors.append(("FIELD", "requestDriverData[%d].%s is required." % (i, f)))
        st = str(d.get("licenseState") or "")
        if st and (len(st) != 2 or not st.isalpha()):
            errors.append(("STATE", "requestDriverData[%d].licenseState '%s' is not a state code." % (i, st)))
        try:
            if d.get("birthDate"):
                datetime.date.fromisoformat(str(d["birthDate"])[:10])
        except ValueError:
            errors.append(("DATE", "requestDriverData[%d].birthDate is not a date." % i))
    return errors, details, drivers


class Handler(BaseHTTPRequestHandler):
    def do_POST(self):
        if not self.path.rstrip("/").lower().endswith("/orders/createorder"):
            return self.answer(404, {"requestStatus": "Error", "responseErrors": [{"errorCode": "404", "errorDescription": "Unknown path"}]})
        try:
            order = json.loads(self.rfile.read(int(self.headers.get("Content-Length") or 0)) or b"{}")
        except ValueError:
            return self.answer(400, {"requestStatus": "Error", "responseErrors": [{"errorCode": "JSON", "errorDescription": "Body is not JSON."}]})
        errors, details, drivers = check(order)
        quoteback = str(drivers[0].get("quoteback")) if drivers and drivers[0].get("quoteback") is not None else None
        reply = {"version": "1.0", "quoteback": quoteback,
                 "timeStamp": datetime.datetime.now().replace(microsecond=0).isoformat()}
        if errors:
            reply.update(requestStatus="Error", externalReference=details.get("externalReference"),
                         responseErrors=[{"errorCode": c, "errorDescription": t} for c, t in errors])
            code = 400
        else:
            reply.update(requestStatus="Success", externalReference=details.get("externalReference") or "SV%d" % next(seq),
                         responseErrors=[])
            code = 200
        with open(LOG, "a") as f:
            f.write(json.dumps({"request": dict(order, password="***"), "response": reply}) + "\n")
        self.answer(code, reply)

    def answer(self, code, obj):
        body = json.dumps(obj).encode()
        self.send_response(code)
        self.send_header("Content-Type", "application/json")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def log_message(self, fmt, *args):
        sys.stderr.write("%s\n" % (fmt % args))


if __name__ == "__main__":
    ThreadingHTTPServer(("127.0.0.1", PORT), Handler).serve_forever()
