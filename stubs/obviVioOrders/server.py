#!/usr/bin/env python3
"""Stand-in for the outside obviVio (i3Logix) "createorder" SOAP service (live and demo endpoints), used by
008_obviVio's BackgroundCheckRequest.Send through its obviVioService / obviVioServiceTest proxies.

It takes the SOAP 1.1 BackgroundCheck call (userId, password, xmlstring), reads the order XML the way the real
service does (account, reference id, applicant, package code), keeps each accepted order in a JSON file and
answers with a new provider reference id, the caller's reference id and a scheduling URL, or with
<status>failure</status><reason>...</reason> when the order is incomplete.  Port 127.0.0.1:8092 (or argv[1]).
"""
import json, os, sys, threading, urllib.parse
import xml.etree.ElementTree as ET
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

PORT = int(sys.argv[1]) if len(sys.argv) > 1 else 8092
STORE = os.environ.get("OBVIVIO_ORDERS", "/tmp/obviVioOrders.json")
LOCK = threading.Lock()
SOAP = "http://schemas.xmlsoap.org/soap/envelope/"


def load():
    try:
        with open(STORE) as f:
            return json.load(f)
    except (OSError, ValueError):
        return {"next": 100001, "orders": []}


def text(node, path):
    found = node.find(path)
    return (found.text or "").strip() if found is not None else ""


def place_order(user, password, xml):
    if not user or not password:
        return None, "Missing user id or password"
    try:
        order = ET.fromstring(xml)
    except ET.ParseError as e:
        return None, "Malformed order: %s" % e
    account = order.get("account", "")
    ref = text(order, "./BackgroundSearchPackage/ReferenceId/IdValue")
    first = text(order, ".//PersonName/GivenName")
    last = text(order, ".//PersonName/FamilyName")
    test = order.find(".//SearchDrugs/TestType")
    package = test.get("packageCode", "") if test is not None else ""
    for value, reason in ((account, "Account is missing"), (ref, "ReferenceId is missing"),
                          (first, "Applicant first name is missing"), (last, "Applicant last name is missing"),
                          (package, "Package code is missing")):
        if not value:
            return None, reason
    with LOCK:
        data = load()
        pid = data["next"]
        data["next"] = pid + 1
        data["orders"].append({"providerReferenceId": pid, "clientReferenceId": ref, "account": account,
                               "applicant": "%s %s" % (first, last), "packageCode": package,
                               "reason": text(order, ".//SearchDrugs/ReasonForTest"), "userId": user})
        with open(STORE, "w") as f:
            json.dump(data, f)
    return {"pid": pid, "ref": ref}, None


class Handler(BaseHTTPRequestHandler):
    def do_POST(self):
        body = self.rfile.read(int(self.headers.get("Content-Length", 0)))
        action = self.headers.get("SOAPAction", "").strip('"')
        # the demo endpoint's reply wrapper lives in another namespace than the live one
        wrapper_ns = "http://i3logix.com" if "wsdemo." in action else \
            "https://ws.obvivio.net/web_services/createorder?wsdl"
        try:
            call = ET.fromstring(body).find("{%s}Body" % SOAP)[0]
            args = {child.tag.split("}")[-1]: child.text or "" for child in call}
        except (ET.ParseError, IndexError, TypeError):
            self.send_error(400, "Not a SOAP call")
            return
        placed, reason = place_order(args.get("userId"), args.get("password"), args.get("xmlstring", ""))
        if placed is None:
            answer = "<BackgroundReports><status>failure</status><reason>%s</reason></BackgroundReports>" % reason
        else:
            url = "http://127.0.0.1:%d/schedule?order=%d" % (PORT, placed["pid"])
            answer = ("<BackgroundReports><status>success</status>"
                      "<ProviderReferenceId><IdValue>%d</IdValue></ProviderReferenceId>"
                      "<ClientReferenceId><IdValue>%s</IdValue></ClientReferenceId>"
                      "<SchedulingUrl>%s</SchedulingUrl></BackgroundReports>"
                      % (placed["pid"], placed["ref"], urllib.parse.quote(url, safe="")))
        envelope = ET.Element("{%s}Envelope" % SOAP)
        reply = ET.SubElement(ET.SubElement(envelope, "{%s}Body" % SOAP), "{%s}BackgroundCheckResponse" % wrapper_ns)
        ET.SubElement(reply, "return").text = answer
        out = ET.tostring(envelope, encoding="utf-8", xml_declaration=True)
        self.send_response(200)
        self.send_header("Content-Type", "text/xml; charset=utf-8")
        self.send_header("Content-Length", str(len(out)))
        self.end_headers()
        self.wfile.write(out)

    def do_GET(self):
        out = json.dumps(load()).encode()
        self.send_response(200)
        self.send_header("Content-Type", "application/json")
        self.end_headers()
        self.wfile.write(out)

    def log_message(self, *a):
        pass


if __name__ == "__main__":
    ThreadingHTTPServer(("127.0.0.1", PORT), Handler).serve_forever()
