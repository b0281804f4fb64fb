#!/usr/bin/env python3
"""Stand-in for the outside obviVio (i3Logix) "createorder" SOAP service (live and demo endpoints), used by
008_obviVio's BackgroundCheckRequest.Send through its obviVioService / obviVioServiceTest proxies.

It takes the SOAP 1.1 BackgroundCheck call (userId, password, xmlstring), reads the order XML the way the real
service does (account, reference id, applicant, package code), keeps each accepted order in a JSON file and
answers with a new provider reference id, the caller's reference id and a scheduling URL, or with
<status>failure</status><reason>...</reason> when the order is incomplete.  Port 127.0.0.1:8092 (or argv[1]).

It also stands in for obviVio's scheduling API (POST /api/scheduling/sites: the collection sites within a radius of a
postal code for a placed order; POST /api/scheduling/schedule: books the order at one of them; HTTP Basic auth) and for
Google's geocoding (GET /maps/api/geocode/xml?address=...: the location of the postal code in the address). Sites and
postal-code locations come from directory.json beside this file.
"""
import base64, json, math, os, re, sys, threading, urllib.parse
import xml.etree.ElementTree as ET
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

PORT = int(sys.argv[1]) if len(sys.argv) > 1 else 8092
STORE = os.environ.get("OBVIVIO_ORDERS", "/tmp/obviVioOrders.json")
LOCK = threading.Lock()
with open(os.path.join(os.path.dirname(os.path.abspath(__file__)), "directory.json")) as _f:
    DIRECTORY = json.load(_f)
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


def locate(text):
    """The location of the first known postal code in the text, or None."""
    for code in re.findall(r"\b(\d{5})\b", text or ""):
        if code in DIRECTORY["postal_codes"]:
            return DIRECTORY["postal_codes"][code]
    return None


def miles(a, b):
    lat1, lon1, lat2, lon2 = map(math.radians, (a[0], a[1], b[0], b[1]))
    h = math.sin((lat2 - lat1) / 2) ** 2 + math.cos(lat1) * math.cos(lat2) * math.sin((lon2 - lon1) / 2) ** 2
    return 3958.8 * 2 * math.asin(math.sqrt(h))


def find_order(case_number):
    return next((o for o in load()["orders"] if str(o["providerReferenceId"]) == str(case_number)), None)


def sites_near(case_number, radius, postal_code):
    if find_order(case_number) is None:
        return 404, {"error": "Unknown case number"}
    center = locate(postal_code)
    if center is None:
        return 200, {"collection_sites": []}
    found = []
    for site in DIRECTORY["sites"]:
        distance = miles(center, DIRECTORY["postal_codes"][site["zip"]])
        if distance <= float(radius or 0):
            # key order matters to the caller, which reads the answer as text: is_electronic_ordering closes the
            # fields it reads and must be followed by another one
            found.append((distance, {"collection_site_id": site["id"], "collection_site_link_id": site["link_id"],
                "collection_site_name": site["name"], "collection_site_address": site["address"],
                "collection_site_city": site["city"], "collection_site_state": site["state"],
                "collection_site_zip": site["zip"], "collection_site_phone": site["phone"],
                "collection_site_phone_2": site["phone_2"], "collection_site_fax": site["fax"],
                "distance_miles_numeric": "%.1f" % distance, "is_electronic_ordering": site["electronic"],
                "hours": site["hours"]}))
    return 200, {"collection_sites": [f for _, f in sorted(found, key=lambda x: x[0])]}


def schedule(case_number, link_id):
    with LOCK:
        data = load()
        order = next((o for o in data["orders"] if str(o["providerReferenceId"]) == str(case_number)), None)
        site = next((s for s in DIRECTORY["sites"] if str(s["link_id"]) == str(link_id)), None)
        if order is None or site is None:
            return 404, {"success": False, "message": "Unknown case number" if order is None else "Unknown collection site",
                         "scheduled": False}
        order["collectionSiteLinkId"] = site["link_id"]
        with open(STORE, "w") as f:
            json.dump(data, f)
    return 200, {"success": True, "message": "", "scheduled": True}


class Handler(BaseHTTPRequestHandler):
    def answer(self, code, body, content_type):
        out = body.encode()
        self.send_response(code)
        self.send_header("Content-Type", content_type)
        self.send_header("Content-Length", str(len(out)))
        self.end_headers()
        self.wfile.write(out)

    def scheduling(self, path, body):
        auth = self.headers.get("Authorization", "")
        if not auth.startswith("Basic ") or ":" not in base64.b64decode(auth[6:]).decode("utf-8", "replace"):
            return self.answer(401, json.dumps({"error": "Authentication required"}), "application/json")
        try:
            args = json.loads(body or b"{}")
        except ValueError:
            return self.answer(400, json.dumps({"error": "Not JSON"}), "application/json")
        if path.endswith("/sites"):
            code, reply = sites_near(args.get("case_number"), args.get("search_radius"), args.get("postal_code"))
        else:
            code, reply = schedule(args.get("case_number"), args.get("collection_site_link_id"))
        self.answer(code, json.dumps(reply, separators=(",", ":")), "application/json")

    def do_POST(self):
        body = self.rfile.read(int(self.headers.get("Content-Length", 0)))
        if self.path.startswith("/api/scheduling/"):
            return self.scheduling(self.path, body)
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
        url = urllib.parse.urlparse(self.path)
        if url.path == "/maps/api/geocode/xml":
            where = locate(urllib.parse.parse_qs(url.query).get("address", [""])[0])
            if where is None:
                return self.answer(200, "<GeocodeResponse><status>ZERO_RESULTS</status></GeocodeResponse>", "text/xml")
            return self.answer(200, "<GeocodeResponse><status>OK</status><result><geometry><location><lat>%s</lat>"
                               "<lng>%s</lng></location></geometry></result></GeocodeResponse>" % tuple(where), "text/xml")
        out = json.dumps(load()).encode()
        self.send_response(200)
        self.send_header("Content-Type", "application/json")
        self.end_headers()
        self.wfile.write(out)

    def log_message(self, *a):
        pass


if __name__ == "__main__":
    ThreadingHTTPServer(("127.0.0.1", PORT), Handler).serve_forever()
