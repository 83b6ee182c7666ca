#!/usr/bin/python3
"""Stand-in for the load frame's readout box, a device: a pseudo-terminal that streams the
readings of a specimen being loaded, one line a reading with its four channels (load, travel and
two open ones) separated by commas. Travel grows 0.002 a reading; the load rises to a peak of 200
at 0.3 of travel and falls after it. "T" and a carriage return zero the load (tare).

    stubs/readoutbox.py LINK

LINK (for instance /dev/ttyUSB90, which the program lists) is made a link to the pseudo-terminal.
"""
import fcntl, os, select, sys, tty

master, slave = os.openpty()
tty.setraw(slave)
fcntl.fcntl(master, fcntl.F_SETFL, os.O_NONBLOCK)
link = sys.argv[1]
if os.path.lexists(link):
    os.remove(link)
os.symlink(os.ttyname(slave), link)
print(link, "->", os.ttyname(slave), flush=True)


def load(travel):
    return 200 * travel / 0.3 if travel < 0.3 else max(0.0, 200 - 400 * (travel - 0.3))


travel, tare, received = 0.0, 0.0, b""
while True:
    if select.select([master], [], [], 0.2)[0]:
        received += os.read(master, 256)
        if b"T\r" in received:
            tare, received = load(travel), b""
    travel += 0.002
    try:
        os.write(master, b"%.2f,%.4f,0,0\r\n" % (load(travel) - tare, travel))
    except BlockingIOError:
        pass
