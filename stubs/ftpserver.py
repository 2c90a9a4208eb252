#!/usr/bin/python3
# Stand-in for the FTP servers Szinkronizalas talks to, for testing on this machine:
#  - the maker's account and file-exchange server (host ftp.example, user "zenmevex",
#    password literally "<PASSWORD>", folder Szinkronizalas/ in its home), and
#  - a user's own FTP server (test account "szinkteszt" / "teszt123", sharing its home
#    folder with the SFTP test account of the same name).
# Plain pyftpdlib server; started in the background by stubs/servers.sh.
#
# Usage: ftpserver.py [--host 127.0.0.1] [--port 21] [--passive 60000-60099]
#                     [--test-home /srv/szinkteszt] [--maker-home /srv/zenmevex]
import argparse
import logging
import os

from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer

PERMS = "elradfmwMT"


class OwnerKeepingHandler(FTPHandler):
    """Gives new files and folders to the owner of the user's home folder.

    The server runs as root (port 21); without this, files uploaded over FTP
    would belong to root and the SFTP login of the same account could not
    change or delete them.
    """

    def _give_to_home_owner(self, path):
        try:
            st = os.stat(self.fs.root)
            os.chown(path, st.st_uid, st.st_gid)
        except OSError:
            pass

    def on_file_received(self, file):
        self._give_to_home_owner(file)

    def on_incomplete_file_received(self, file):
        self._give_to_home_owner(file)

    def ftp_MKD(self, path):
        result = super().ftp_MKD(path)
        if os.path.isdir(path):
            self._give_to_home_owner(path)
        return result


def main():
    p = argparse.ArgumentParser(description="FTP stand-in for Szinkronizalas tests")
    p.add_argument("--host", default="127.0.0.1")
    p.add_argument("--port", type=int, default=21)
    p.add_argument("--passive", default="60000-60099")
    p.add_argument("--test-home", default="/srv/szinkteszt")
    p.add_argument("--maker-home", default="/srv/zenmevex")
    a = p.parse_args()

    os.makedirs(a.test_home, exist_ok=True)
    os.makedirs(os.path.join(a.maker_home, "Szinkronizalas"), exist_ok=True)

    auth = DummyAuthorizer()
    auth.add_user("szinkteszt", "teszt123", a.test_home, perm=PERMS)
    auth.add_user("zenmevex", "<PASSWORD>", a.maker_home, perm=PERMS)

    handler = OwnerKeepingHandler
    handler.authorizer = auth
    handler.banner = "Szinkronizalas test FTP server ready."
    lo, hi = (int(x) for x in a.passive.split("-"))
    handler.passive_ports = range(lo, hi + 1)
    handler.permit_foreign_addresses = False

    logging.basicConfig(level=logging.INFO,
                        format="%(asctime)s %(levelname)s %(message)s")
    server = FTPServer((a.host, a.port), handler)
    server.max_cons = 64
    server.serve_forever()


if __name__ == "__main__":
    main()
