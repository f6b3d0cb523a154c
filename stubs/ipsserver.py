#!/usr/bin/env python3
# Stand-in for the IPS server, which can't be had here: keeps string variables in memory by id and
# answers the lines of stubs/trixi.c on TCP 127.0.0.1:82: "W id value" -> OK, "R id" -> value, "P" -> OK.
import socketserver

variables = {}


class Client(socketserver.StreamRequestHandler):
    def handle(self):
        for line in self.rfile:
            verb, _, rest = line.rstrip(b"\n").partition(b" ")
            if verb == b"W":
                key, _, value = rest.partition(b" ")
                variables[key] = value
                reply = b"OK"
            elif verb == b"R":
                reply = variables.get(rest, b"")
            else:
                reply = b"OK" if verb == b"P" else b"ERR"
            self.wfile.write(reply + b"\n")


socketserver.ThreadingTCPServer.allow_reuse_address = True
socketserver.ThreadingTCPServer(("127.0.0.1", 82), Client).serve_forever()
