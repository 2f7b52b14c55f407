"""The update server for the launcher's test and example: a real FTP server (pyftpdlib) that
serves one folder to the two accounts the launcher logs in with.

usage: python3 ftpserver.py FOLDER [PORT]"""
import sys
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer

folder = sys.argv[1]
port = int(sys.argv[2]) if len(sys.argv) > 2 else 21
accounts = DummyAuthorizer()
accounts.add_user("launcher@updates.example", "<FTP_PASSWORD>", folder, perm="elr")
accounts.add_user("updateuser", "<FTP_UPDATE_PASSWORD>", folder, perm="elr")
FTPHandler.authorizer = accounts
FTPServer(("localhost", port), FTPHandler).serve_forever()
