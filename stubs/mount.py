#!/usr/bin/env python3
"""Stand-in for the telescope mount controller that TeenAstroConfig configures: a plain device
stand-in, not the controller's firmware. It serves the program's serial protocol (':cmd#',
LX200 style) on TCP 127.0.0.1:PORT and on a pseudo-terminal linked at PTY, keeps a table of
settings, answers the queries the program sends, stores what the set commands send (answering
'1', or '0' for what it does not know), and answers ':W<n>#' (select site) with nothing.
Its clock starts at this machine's and is moved by ':SC MM/DD/YY#' and ':SL HH:MM:SS#'.

  python3 stubs/mount.py [--port 9996] [--pty PATH] [--version 1.5.3] [--date "Mar 05 2021"]
                         [--home 1] [--parked 0] [--mount E] [--encoders 1] [--motors 1]

A date of 2020 or later ("Mar 05 2021", or "10 15 20" in the short form) makes the program take
firmware generation 2; an older one ("10 15 19") generation 1. The mount letter is E (German),
K (fork), A (altazimutal) or k (altazimutal fork).
"""
import argparse, datetime, os, socket, threading, tty

SETTINGS = {
    # generation 2: speed, mount, motors, encoders, limits
    "GXRX": "800", "GXR0": "0.5", "GXR1": "4", "GXR2": "16", "GXR3": "64", "GXRA": "10",
    "GXRD": "3", "GXAp": "t", "GXOI": "0", "GXOS": "2",
    "GXMRR": "0", "GXMRD": "1", "GXMGR": "720000", "GXMGD": "360000", "GXMSR": "200",
    "GXMSD": "400", "GXMMR": "4", "GXMMD": "5", "GXMBR": "10", "GXMBD": "20", "GXMbR": "100",
    "GXMbD": "200", "GXMcR": "400", "GXMcD": "500", "GXMCR": "1200", "GXMCD": "1300",
    "GXEPR": "1500", "GXEPD": "1600", "GXErR": "0", "GXErD": "1", "GXEO": "3",
    "GXLH": "-10", "GXLO": "85", "GXLE": "60", "GXLW": "40", "GXLU": "110",
    "GXLA": "-1800", "GXLB": "1800", "GXLC": "-900", "GXLD": "2700",
    # generation 1
    "GX92": "600", "GX90": "0.25", "GXE2": "8", "%RR": "1", "%RD": "0", "%GR": "144",
    "%GD": "130", "%SR": "400", "%SD": "200", "%MR": "3", "%MD": "6", "%BR": "5", "%BD": "6",
    "%cR": "40", "%cD": "50", "%CR": "120", "%CD": "130", "Gh": "-5", "Go": "80",
    "GXE9": "20", "GXEA": "24",
}
NAMES = "MNOP"  # :GM# to :GP# name sites 0 to 3


class Mount:
    def __init__(self, o):
        self.o, self.lock = o, threading.Lock()
        self.settings = dict(SETTINGS)
        self.mount_names = ["Mount 0 name", "Mount 1 name"]
        self.sites = [{"name": "Site %d" % i, "t": "+48*%02d" % (10 + i), "g": "-011*%02d" % (30 + i),
                       "e": str(500 + i), "G": "-1"} for i in range(4)]
        self.site = 0
        self.clock = datetime.timedelta(0)  # the mount's time less this machine's

    def now(self):
        return datetime.datetime.now() + self.clock

    def status(self):
        s = list("nN" + ("P" if self.o.parked else "p") + ("H" if self.o.home else "h") + "......0." + self.o.mount + "...")
        s.append(chr(65 + 8 * self.o.motors + self.o.encoders))
        return "".join(s) + "#"

    def answer(self, cmd):
        """The reply to one command without ':' and '#', or None for no reply."""
        with self.lock:
            if cmd.startswith("W"):
                if cmd == "W?":
                    return "%d#" % self.site
                self.site = int(cmd[1:]) if cmd[1:].isdigit() else self.site
                return None
            fixed = {"GVP": "TeenAstro#", "GVN": self.o.version + "#", "GVD": self.o.date + "#",
                     "GXI": self.status(), "GU": self.status(),
                     "GC": self.now().strftime("%m/%d/%y#"), "GL": self.now().strftime("%H:%M:%S#"),
                     "GXOA": self.mount_names[int(self.settings["GXOI"])] + "#",
                     "GXOB": self.mount_names[0] + "#", "GXOC": self.mount_names[1] + "#"}
            if cmd in fixed:
                return fixed[cmd]
            if cmd in self.settings:
                return self.settings[cmd] + "#"
            if len(cmd) == 2 and cmd[0] == "G" and cmd[1] in NAMES:
                return self.sites[NAMES.index(cmd[1])]["name"] + "#"
            if cmd in ("Gt", "Gg", "Ge", "GG"):
                return self.sites[self.site][cmd[1]] + "#"
            if cmd[:1] in "S$" and len(cmd) > 2:
                return "1" if self.store(cmd) else "0"
            return "0"

    def store(self, cmd):
        """Keeps what a set command sends: ':SXRX,800#' for ':GXRX#', ':$RR,1#' for ':%RR#',
        ':Sh-10#' for ':Gh#'."""
        key, value = cmd.split(",", 1) if "," in cmd else (cmd[:2], cmd[2:].strip())
        key = ("%" if key[0] == "$" else "G") + key[1:]
        try:
            if key == "GC":
                day = datetime.datetime.strptime(value, "%m/%d/%y").date()
                self.clock += datetime.datetime.combine(day, self.now().time()) - self.now()
            elif key == "GL":
                t = datetime.datetime.strptime(value, "%H:%M:%S").time()
                self.clock += datetime.datetime.combine(self.now().date(), t) - self.now()
            elif key == "GXOA":
                self.mount_names[int(self.settings["GXOI"])] = value
            elif key in self.settings:
                if key != "GXAp":
                    float(value)
                self.settings[key] = value
            elif len(key) == 2 and key[1] in NAMES:
                self.sites[NAMES.index(key[1])]["name"] = value
            elif key in ("Gt", "Gg", "Ge", "GG"):
                float(value.replace("*", "."))
                self.sites[self.site][key[1]] = value
            else:
                return False
        except ValueError:
            return False
        return True

    def serve(self, read, write):
        """Reads commands until the other side is gone and answers each."""
        buffer = b""
        while True:
            try:
                data = read()
            except OSError:
                return
            if not data:
                return
            buffer += data
            while b"#" in buffer:
                cmd, buffer = buffer.split(b"#", 1)
                cmd = cmd.decode("latin-1")
                cmd = cmd[cmd.find(":") + 1:] if ":" in cmd else cmd
                reply = self.answer(cmd)
                if reply is not None:
                    write(reply.encode("latin-1"))


def main():
    p = argparse.ArgumentParser(description=__doc__.split("\n\n")[0])
    p.add_argument("--port", type=int, default=9996)
    p.add_argument("--pty")
    p.add_argument("--version", default="1.5.3")
    p.add_argument("--date", default="Mar 05 2021")
    p.add_argument("--home", type=int, default=1)
    p.add_argument("--parked", type=int, default=0)
    p.add_argument("--mount", default="E")
    p.add_argument("--encoders", type=int, default=1)
    p.add_argument("--motors", type=int, default=1)
    o = p.parse_args()
    mount = Mount(o)
    if o.pty:
        master, slave = os.openpty()
        tty.setraw(slave)
        if os.path.lexists(o.pty):
            os.remove(o.pty)
        os.symlink(os.ttyname(slave), o.pty)

        def pty_loop():
            while True:  # a closed program side gives EIO: go on for the next one
                mount.serve(lambda: os.read(master, 1024), lambda b: os.write(master, b))
                threading.Event().wait(0.1)
        threading.Thread(target=pty_loop, daemon=True).start()
    server = socket.create_server(("127.0.0.1", o.port))
    print("mount stand-in on 127.0.0.1:%d%s" % (o.port, " and " + o.pty if o.pty else ""), flush=True)
    while True:
        conn, _ = server.accept()
        threading.Thread(target=mount.serve, args=(lambda c=conn: c.recv(1024), conn.sendall), daemon=True).start()


if __name__ == "__main__":
    main()
