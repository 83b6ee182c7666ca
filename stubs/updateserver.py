#!/usr/bin/python3
"""Stand-in for the update server: serves a folder of installer names over FTP (Debian's
python3-pyftpdlib), for the user and password that CurrentVersion.AvailableUpdate sends.

    stubs/updateserver.py FOLDER PORT

The program's UpdateServer setting then points at ftp://127.0.0.1:PORT/GKW/, with the installers
in FOLDER/GKW. Active mode, as the program asks, is pyftpdlib's default.
"""
import sys
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer

authorizer = DummyAuthorizer()
authorizer.add_user("Administrator", "<password>", sys.argv[1], perm="elr")
FTPHandler.authorizer = authorizer
FTPServer(("127.0.0.1", int(sys.argv[2])), FTPHandler).serve_forever()
