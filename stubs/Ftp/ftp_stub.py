# Stand-in for the maker's FTP server (ftp.updates.example, can't be had here): serves a folder
# read-only on 127.0.0.1 to any user name and password, with Debian's python3-pyftpdlib.
# Usage: ftp_stub.py PORT ROOT   (015 reads /calriria.net/OBTAFEN/<folder>/<report>.rpt and
# /calriria.net/OBTAFEN/Grid_/<folder>/<file>.xml under ROOT; scripts/servers-start.sh puts there the
# grids' column templates of Grid_/ beside this file, in their plainest form: the columns shown)
import os
import sys

from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer

PERMESSI = "elr"  # change directory, list, read


class OgniUtente(DummyAuthorizer):
    """Lets every login in, read-only, at the one root folder."""

    def __init__(self, root):
        super().__init__()
        self.root = root

    def validate_authentication(self, username, password, handler):
        pass

    def has_user(self, username):
        return True

    def get_home_dir(self, username):
        return self.root

    def has_perm(self, username, perm, path=None):
        return perm in PERMESSI

    def get_perms(self, username):
        return PERMESSI

    def get_msg_login(self, username):
        return "Accesso consentito."

    def get_msg_quit(self, username):
        return "Arrivederci."


def main():
    port, root = int(sys.argv[1]), os.path.realpath(sys.argv[2])
    handler = FTPHandler
    handler.authorizer = OgniUtente(root)
    handler.banner = "FTP stand-in pronto."
    FTPServer(("127.0.0.1", port), handler).serve_forever()


if __name__ == "__main__":
    main()
