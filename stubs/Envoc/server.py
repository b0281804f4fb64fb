#!/usr/bin/env python3
# Stands in for the Envoc (Louisiana operator-notification) REST API v1 on 127.0.0.1:8091/api/v1/, the calls EnvocApi
# makes: odrs/request, drivers (add/update/delete), webhooks (list/add/delete) and webhook-requests.
# Every call needs the Authorization header to equal the API key (ENVOC_API_KEY). Drivers and webhooks are kept in a
# state file. A purchased ODR is the state's record for that licence number, held in the records file (ENVOC_RECORDS,
# JSON {licence number: {odr fields: driverName, convictions, accidents, medical certificate...}}), with the date of
# birth of the driver enrolled through POST drivers where the record has none; a licence not on record is refused.
import json, os, sys, datetime, threading
from urllib.parse import urlparse, parse_qs
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

PORT = int(os.environ.get("ENVOC_PORT", "8091"))
KEY = os.environ.get("ENVOC_API_KEY", "local-envoc-key")
STATE = os.environ.get("ENVOC_STATE", "/tmp/envoc-state.json")
RECORDS = os.environ.get("ENVOC_RECORDS", "/tmp/envoc-records.json")
lock = threading.Lock()
# the record's text fields, as the state's system hands them out: empty strings where it has nothing
ODR_TEXT = ("sex licenseClassIndicator restrictions tollViolationIndicator driverName minorIndicator realIdIndicator endorsements "
            "driverAddress driverCity driverZipCode privacyDisclosureLiteral nonSufficientFunds militaryStatus interlockStatus delicate "
            "receiptMessage veteranIndicator commercialLearnersPermitClass commercialLearnersPermitRestrictions "
            "commercialLearnersPermitEndorsements commercialLearnersPermitStatus medicalExaminerLastName medicalExaminerFirstName "
            "medicalExaminerMiddleName medicalExaminerSuffix driverSelfCertification medicalCertificateStatus medicalCertificateRestrictions "
            "medicalExaminerJurisdiction medicalExaminerLicenseNumber medicalExaminerAreaCode medicalExaminerPhonePrefix "
            "medicalExaminerPhoneNumber medicalExaminerNationalRegNumber medicalExaminerSpecialty nrLabel sequentialNumberOfForm "
            "remainingUnparsedProperties").split()
CONVICTION_TEXT = ("violation courtLiteral vehicleType hazardousMaterialIndicator sr22Compliance disposition pendingFeeLiteral "
                   "feeAmount issuingAgency arrestCity arrestParish").split()
SUSPENSION_TEXT = ["suspendOrDisqualDays"]
ACCIDENT_TEXT = ("caseNumberAlphaPrefix caseNumberNumericSuffix accidentParish severity driverOrOwnerOrBoth installmentAgreementIndicator "
                 "licensePlate vin safetyCompliance judgement daysSuspended insuranceCaseNUmberAlphaPrefix insuranceCaseNUmberNumericSuffix "
                 "sr22Literal sr22Compliance insuranceJudgement").split()


def filled(obj, keys):
    return dict({k: "" for k in keys}, **{k: v for k, v in obj.items() if v is not None})


def load(path, empty):
    try:
        with open(path) as f:
            return json.load(f)
    except (OSError, ValueError):
        return empty


def save(state):
    with open(STATE, "w") as f:
        json.dump(state, f)


def now():
    return datetime.datetime.utcnow().replace(microsecond=0).isoformat()


def page_of(items, name, page):
    per = 25
    total = len(items)
    return {"success": True, "data": {"pagination": {"page": page, "perPage": per, "totalPagecount": (total + per - 1) // per,
            "totalRecordCount": total, "displayedRecordCount": len(items[(page - 1) * per:page * per])},
            name: items[(page - 1) * per:page * per]}}


def purchase(q, state):
    get = lambda k: (q.get(k) or [""])[0].strip()
    errors = [k + " is required." for k in ("authority", "driversLicenseClass", "driversLicenseNumber", "state") if not get(k)]
    if get("state") and get("state").upper() != "LA":
        errors.append("Only Louisiana records can be requested.")
    if errors:
        return {"success": False, "errors": errors, "data": None}
    number = get("driversLicenseNumber")
    driver = next((d for d in state["drivers"].values() if d["driversLicenseNumber"] == number), None)
    record = load(RECORDS, {}).get(number)
    if record is None:
        return {"success": False, "errors": ["No driving record found for licence " + number + "."], "data": None}
    odr = {"currentDate": now(), "driversLicenseNumber": number, "licenseClass": get("driversLicenseClass"),
           "licenseStatus": "VALID", "driverStatus": "ACTIVE", "cdlStatus": "N", "convictions": [], "accidents": []}
    if driver:
        odr["dateOfBirth"] = driver["dateOfBirth"]
    odr.update(record or {})
    odr = filled(odr, ODR_TEXT)
    odr["convictions"] = [dict(filled(c, CONVICTION_TEXT), suspensions=[filled(x, SUSPENSION_TEXT) for x in c.get("suspensions") or []])
                          for c in odr["convictions"]]
    odr["accidents"] = [filled(a, ACCIDENT_TEXT) for a in odr["accidents"]]
    odr["convictionTotal"] = str(len(odr["convictions"]))
    odr["accidentTotal"] = str(len(odr["accidents"]))
    odr["recordTotal"] = str(len(odr["convictions"]) + len(odr["accidents"]))
    state["nextOdr"] = state.get("nextOdr", 1000) + 1
    unparsed = "\n".join("%s: %s" % (k, v) for k, v in odr.items() if not isinstance(v, list))
    return {"success": True, "errors": [], "data": {"id": state["nextOdr"], "authority": get("authority"),
            "driverName": odr.get("driverName"), "driversLicenseClass": get("driversLicenseClass"), "driversLicenseNumber": number,
            "unparsedOdr": unparsed, "state": "LA", "requestDateUtc": now(), "odr": odr}}


class Handler(BaseHTTPRequestHandler):
    def route(self, method):
        url = urlparse(self.path)
        path = url.path
        if not path.startswith("/api/v1/"):
            return self.answer(404, {"success": False, "errors": ["Not found."]})
        if self.headers.get("Authorization") != KEY:
            return self.answer(401, {"success": False, "errors": ["The API key is not valid."]})
        parts = path[len("/api/v1/"):].strip("/").split("/")
        q = parse_qs(url.query)
        body = self.rfile.read(int(self.headers.get("Content-Length") or 0))
        try:
            data = json.loads(body) if body.strip() else {}
        except ValueError:
            return self.answer(400, {"success": False, "errors": ["Body is not JSON."]})
        page = int((q.get("page") or ["1"])[0])
        with lock:
            state = load(STATE, {"drivers": {}, "webhooks": {}, "webhookRequests": [], "nextId": 1})
            code, reply = self.dispatch(method, parts, q, data, page, state)
            save(state)
        self.answer(code, reply)

    def dispatch(self, method, parts, q, data, page, state):
        res = parts[0]
        key = parts[1] if len(parts) > 1 else None
        if method == "POST" and parts == ["odrs", "request"]:
            r = purchase(q, state)
            return (200 if r["success"] else 400), r
        if res == "drivers":
            if method == "POST" and key is None:
                errs = [k + " is required." for k in ("driversLicenseNumber", "dateOfBirth", "reasonForRequest") if not data.get(k)]
                if any(d["driversLicenseNumber"] == data.get("driversLicenseNumber") for d in state["drivers"].values()):
                    errs.append("The driver is already enrolled.")
                if errs:
                    return 400, {"success": False, "errors": errs, "data": None}
                state["nextId"] += 1
                state["drivers"][str(state["nextId"])] = dict(data, id=state["nextId"])
                return 200, {"success": True, "errors": [], "data": {"id": state["nextId"]}}
            if key not in state["drivers"]:
                return 404, {"success": False, "errors": ["Driver %s not found." % key]}
            if method == "PUT":
                state["drivers"][key].update({k: v for k, v in data.items() if v is not None})
                return 200, {"success": True}
            if method == "DELETE":
                del state["drivers"][key]
                return 200, None  # a removed driver: an empty answer (EnvocUpdateDrivers takes any body for an error)
        if res == "webhooks":
            if method == "GET":
                return 200, page_of(list(state["webhooks"].values()), "webhooks", page)
            if method == "POST":
                if not data.get("targetUrl") or not data.get("event"):
                    return 400, {"success": False, "errors": ["targetUrl and event are required."], "data": None}
                state["nextId"] += 1
                hook = {k: data.get(k) for k in ("name", "targetUrl", "contentType", "event", "authentication",
                                                 "oAuthTokenEndpoint", "oAuthClientId", "oAuthScope")}
                state["webhooks"][str(state["nextId"])] = dict(hook, id=state["nextId"], isEnabled=True)
                return 200, {"success": True, "errors": [], "data": {"id": state["nextId"]}}
            if method == "DELETE" and key in state["webhooks"]:
                del state["webhooks"][key]
                return 200, {"success": True}
            return 404, {"success": False}
        if res == "webhook-requests" and method == "GET":
            return 200, page_of(state["webhookRequests"], "webhookRequests", page)
        return 404, {"success": False, "errors": ["Not found."]}

    def do_GET(self): self.route("GET")
    def do_POST(self): self.route("POST")
    def do_PUT(self): self.route("PUT")
    def do_DELETE(self): self.route("DELETE")

    def answer(self, code, obj):
        body = json.dumps(obj).encode() if obj is not None else b""
        self.send_response(code)
        self.send_header("Content-Type", "application/json")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def log_message(self, fmt, *args):
        sys.stderr.write("%s\n" % (fmt % args))


if __name__ == "__main__":
    ThreadingHTTPServer(("127.0.0.1", PORT), Handler).serve_forever()
