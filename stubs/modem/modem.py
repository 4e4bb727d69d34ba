#!/usr/bin/env python3
"""Stand-in for the GSM modem on a COM port. It makes a pseudo-terminal, links it as COM<n> in
the folder it is started in, and answers AT commands as a modem does (echo until ATE0, AT+GSN,
AT+CPIN with PIN and PUK, AT+COPS?, OK to the rest). Every command it gets is printed on stdout,
one a line. A line "ring <number>" on stdin sends RING and +CLIP for that number.
Replies not read when the program closes the port are dropped, as on a serial line.
Ends on SIGTERM or SIGINT and removes the link."""
import argparse, ctypes, os, pty, select, signal, struct, termios, tty

p = argparse.ArgumentParser()
p.add_argument("--port", type=int, default=3)
p.add_argument("--imei", required=True)
p.add_argument("--pin", default="")
p.add_argument("--puk", default="")
p.add_argument("--operator", default="Operator")
a = p.parse_args()

master, slave = pty.openpty()  # the slave stays open here, so the master never reads EIO
tty.setraw(slave)
link = "COM%d" % a.port
if os.path.islink(link):
    os.remove(link)
os.symlink(os.ttyname(slave), link)

# Learn when the program closes the port (inotify on the pty's device node).
libc = ctypes.CDLL(None, use_errno=True)
watch = libc.inotify_init1(os.O_NONBLOCK)
if watch >= 0 and libc.inotify_add_watch(watch, os.ttyname(slave).encode(), 0x08 | 0x10) < 0:
    watch = -1


def end(*_):
    raise SystemExit(0)


signal.signal(signal.SIGTERM, end)
signal.signal(signal.SIGINT, end)

echo = True
state = "SIM PIN" if a.pin else "READY"
wrong = 0
line = b""


def send(text):
    os.write(master, text.encode("ascii"))


def answer(cmd):
    global echo, state, wrong
    up = cmd.upper()
    if up in ("ATE0", "ATE1", "ATE"):
        echo = up == "ATE1"
    elif up == "AT+GSN":
        return "\r\n%s\r\n\r\nOK\r\n" % a.imei
    elif up == "AT+CPIN?":
        return "\r\n+CPIN: %s\r\n\r\nOK\r\n" % state
    elif up.startswith("AT+CPIN="):
        args = [x.strip().strip('"') for x in cmd[8:].split(",")]
        if state == "SIM PIN" and len(args) == 1:
            if args[0] != a.pin:
                wrong += 1
                if wrong >= 3:
                    state = "SIM PUK"
                return "\r\n+CME ERROR: 16\r\n"
        elif state == "SIM PUK" and len(args) == 2:
            if args[0] != a.puk or not (args[1].isdigit() and 4 <= len(args[1]) <= 8):
                return "\r\n+CME ERROR: 16\r\n"
            a.pin = args[1]
        else:
            return "\r\n+CME ERROR: 3\r\n"
        state, wrong = "READY", 0
    elif up == "AT+COPS?":
        if state != "READY":
            return "\r\n+COPS: 0\r\n\r\nOK\r\n"
        return '\r\n+COPS: 0,0,"%s"\r\n\r\nOK\r\n' % a.operator
    return "\r\nOK\r\n"


print("ready " + link, flush=True)
inputs = [master, 0] + ([watch] if watch >= 0 else [])
typed = b""
try:
    while True:
        ready = select.select(inputs, [], [])[0]
        if watch in ready:  # first, so a new opener never gets what the last one left
            data, i = os.read(watch, 4096), 0
            while i + 16 <= len(data):
                mask, size = struct.unpack_from("iIII", data, i)[1::2]
                i += 16 + size
                if mask & 0x18:
                    termios.tcflush(slave, termios.TCIFLUSH)
                    line = b""
        if master in ready:
            out = b""
            for c in os.read(master, 1024):
                if echo:
                    out += bytes([c])
                if c == 13:
                    cmd = line.decode("ascii", "replace").strip()
                    line = b""
                    if cmd.upper().startswith("AT"):
                        print(cmd, flush=True)
                        out += answer(cmd).encode("ascii")
                elif c != 10:
                    line += bytes([c])
            os.write(master, out)
        if 0 in ready:
            data = os.read(0, 1024)
            if not data:
                inputs.remove(0)
            typed += data
            while b"\n" in typed:
                words, typed = typed.split(b"\n", 1)
                words = words.decode("ascii", "replace").split()
                if len(words) == 2 and words[0] == "ring":
                    send('\r\nRING\r\n\r\n+CLIP: "%s",145\r\n' % words[1])
finally:
    if os.path.islink(link) and os.readlink(link) == os.ttyname(slave):
        os.remove(link)
