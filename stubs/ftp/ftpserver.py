#!/usr/bin/python3
"""Stand-in for the FTP servers the program talks to (presets.example for the web presets and
their graphs, ftp.example for the error logs), for this machine only: 127.0.0.1 port 21.

Usage: ftpserver.py DATA_DIR [PORT]
Serves DATA_DIR as the root of both host names (their folders do not overlap), makes the
folders the code's ftp:// addresses name, and lets in the users the code logs in with.
Built on Debian's python3-pyftpdlib.
"""
import fnmatch
import os
import sys

from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer

# The folders of EnglishPresetURL/EnglishGraphURL (WebSubmit.vb) and ErrorLogURL/ErrorGraphURL
# (SubmitError.vb), and PCErrorLogURL (SubmitPCError.vb).
FOLDERS = [
    "applications/PowerLab_Presets_(English)/Graphs",
    "applications/PowerLab_8v2_Errors/Graphs",
    "applications/PowerLab_8v2_PCErrors",
]

# The user names and passwords in the code: WebSubmit.vb (WebUsername/WebPassword and the
# preset delete), SubmitError.vb (WebUsername/WebPassword and the error delete).
USERS = [
    ("<ftp-username>", "<ftp-password>"),
    ("<ftp-admin-username>", "<ftp-admin-password>"),
    ("YOUR_FTP_USERNAME", "YOUR_FTP_PASSWORD"),
    ("YOUR_FTP_DELETE_USERNAME", "YOUR_FTP_DELETE_PASSWORD"),
]


class Handler(FTPHandler):
    def ftp_NLST(self, path):
        # The program lists "<folder>/*.xml"; answer with the names in the folder that match.
        folder, pattern = os.path.split(path)
        if not any(c in pattern for c in "*?["):
            return FTPHandler.ftp_NLST(self, path)
        try:
            names = sorted(n for n in self.fs.listdir(folder) if fnmatch.fnmatch(n, pattern))
        except OSError as err:
            self.respond("550 %s." % err.strerror)
            return None
        data = "".join(n + "\r\n" for n in names)
        self.push_dtp_data(data.encode("utf8"), cmd="NLST")
        return path

    def ftp_SIZE(self, path):
        # Mono's FtpWebRequest asks SIZE (GetFileSize) without TYPE I; answer as a server that
        # gives the byte size in any mode.
        self._current_type = "i"
        return FTPHandler.ftp_SIZE(self, path)


def main():
    root = os.path.abspath(sys.argv[1])
    port = int(sys.argv[2]) if len(sys.argv) > 2 else 21
    for folder in FOLDERS:
        os.makedirs(os.path.join(root, folder), exist_ok=True)
    authorizer = DummyAuthorizer()
    for user, password in USERS:
        authorizer.add_user(user, password, root, perm="elradfmw")
    Handler.authorizer = authorizer
    FTPServer(("127.0.0.1", port), Handler).serve_forever()


if __name__ == "__main__":
    main()
