#!/usr/bin/python3
"""Stand-in for the load frame's motor, a device: a pseudo-terminal that prints each command it
receives (N1/F1 up, N2/F2 down, N3/F3 stop), one a line.

    stubs/motor.py LINK

LINK (for instance /dev/ttyUSB91, which the program lists) is made a link to the pseudo-terminal.
"""
import os, sys, tty

master, slave = os.openpty()
tty.setraw(slave)
link = sys.argv[1]
if os.path.lexists(link):
    os.remove(link)
os.symlink(os.ttyname(slave), link)
print(link, "->", os.ttyname(slave), flush=True)
received = b""
while True:
    received += os.read(master, 256)
    while b"\r" in received:
        command, received = received.split(b"\r", 1)
        print(command.decode(), flush=True)
