#!/usr/bin/env python3
"""A stand-in for the SkyAlert sensor on a serial port, for trying the program without the device.

Usage: sensor.py PORT_PATH READING_FILE
Makes a pseudo-terminal, links it at PORT_PATH and keeps its slave side open, then answers each
line "send" with the lines of READING_FILE, read afresh each time, each ended CR LF as the sensor's
firmware ends them. An empty file leaves the sensor silent.
"""
import os
import signal
import sys
import tty

port, reading = sys.argv[1], sys.argv[2]
master, slave = os.openpty()
tty.setraw(slave)
if os.path.lexists(port):
    os.remove(port)
os.symlink(os.ttyname(slave), port)
signal.signal(signal.SIGTERM, lambda *_: sys.exit(0))
try:
    pending = b""
    while True:
        pending += os.read(master, 1024)
        *lines, pending = pending.split(b"\n")
        for line in lines:
            if line.strip() == b"send":
                with open(reading) as f:
                    os.write(master, "".join(l.rstrip("\r\n") + "\r\n" for l in f).encode())
finally:
    os.remove(port)
