#!/usr/bin/env python3
"""Stand-in for the product's three SOAP 1.1 web services (document/literal), on 127.0.0.1:
- /SettingsWebServices/VersionWebService.asmx GetVersion(IMEI): the licence check. This stand-in
  always refuses: ErrorCode NO_ERROR with Version 0 (no version bits set), for every device.
- /contactswebservice/ContactsWebService.asmx UpdateContactsStatuses(user, password, Contacts)
  keeps the contacts for the user and returns how many it got; GenerateContactsFile(user,
  password, Path) writes that user's kept contacts to Path, one a line, tab-separated as
  CONTACTID, USERID, DISPLAYNAME, FULLNAME, HANDLE, SPEEDDIAL, and returns how many.
- /statuseswebservice/StatusesWebService.asmx UpdateContactsStatuses(user, password, statuses)
  keeps the text for the user and returns how many non-empty lines it held.
It prints each identity that GetVersion is asked about. Passwords are not checked. Usage: webservices.py [--port N] (default 8731)."""
import argparse
import xml.etree.ElementTree as ET
from http.server import HTTPServer, BaseHTTPRequestHandler
from xml.sax.saxutils import escape

SOAP = "http://schemas.xmlsoap.org/soap/envelope/"
FIELDS = ["CONTACTID", "USERID", "DISPLAYNAME", "FULLNAME", "HANDLE", "SPEEDDIAL"]
contacts = {}
statuses = {}


def child(elem, name):
    for c in elem:
        if c.tag.split("}")[-1] == name:
            return c
    return None


def text(elem, name):
    c = child(elem, name)
    return (c.text or "") if c is not None else ""


def get_version(call):
    print("GetVersion " + text(call, "IMEI"), flush=True)
    return "<ErrorCode>NO_ERROR</ErrorCode><Version>0</Version>"


def update_contacts(call):
    items = child(call, "Contacts")
    got = [[text(i, f) for f in FIELDS] for i in (items if items is not None else [])]
    contacts[text(call, "user")] = got
    return str(len(got))


def generate_contacts_file(call):
    kept = contacts.get(text(call, "user"), [])
    with open(text(call, "Path"), "w", encoding="utf-8") as f:
        for c in kept:
            f.write("\t".join(c) + "\n")
    return str(len(kept))


def update_statuses(call):
    statuses[text(call, "user")] = text(call, "statuses")
    return str(sum(1 for line in statuses[text(call, "user")].splitlines() if line))


SERVICES = {
    "/settingswebservices/versionwebservice.asmx":
        ("https://ms1.velvavan.com/", {"GetVersion": get_version}),
    "/contactswebservice/contactswebservice.asmx":
        ("http://tempuri.org/", {"UpdateContactsStatuses": update_contacts,
                                 "GenerateContactsFile": generate_contacts_file}),
    "/statuseswebservice/statuseswebservice.asmx":
        ("http://tempuri.org/", {"UpdateContactsStatuses": update_statuses}),
}


class Handler(BaseHTTPRequestHandler):
    protocol_version = "HTTP/1.1"  # answers Mono's "Expect: 100-continue" at once

    def do_POST(self):
        body = self.rfile.read(int(self.headers.get("Content-Length", 0)))
        try:
            ns, methods = SERVICES[self.path.split("?")[0].lower()]
            call = list(ET.fromstring(body).find("{%s}Body" % SOAP))[0]
            name = call.tag.split("}")[-1]
            result = methods[name](call)
            reply = ('<%sResponse xmlns="%s"><%sResult>%s</%sResult></%sResponse>'
                     % (name, ns, name, result, name, name))
            status = 200
        except Exception as e:
            reply = ("<soap:Fault><faultcode>soap:Server</faultcode><faultstring>%s</faultstring>"
                     "<detail/></soap:Fault>" % escape(repr(e)))
            status = 500
        data = ('<?xml version="1.0" encoding="utf-8"?><soap:Envelope xmlns:soap="%s">'
                "<soap:Body>%s</soap:Body></soap:Envelope>" % (SOAP, reply)).encode("utf-8")
        self.send_response(status)
        self.send_header("Content-Type", "text/xml; charset=utf-8")
        self.send_header("Content-Length", str(len(data)))
        self.end_headers()
        self.wfile.write(data)


p = argparse.ArgumentParser()
p.add_argument("--port", type=int, default=8731)
server = HTTPServer(("127.0.0.1", p.parse_args().port), Handler)
print("listening on %d" % server.server_address[1], flush=True)
try:
    server.serve_forever()
except KeyboardInterrupt:
    pass
