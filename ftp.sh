#!/usr/bin/env bash
# The FTP server of start.sh and the tests (Debian's pyftpdlib): ftp.sh PORT FOLDER serves FOLDER on 127.0.0.1:PORT,
# with write access for the account yderp/yderp (FTP資料庫管理) and read access for anonymous users (LoginForm1
# downloads a newer executable with no account).
exec /usr/bin/python3 - "$@" <<'PY'
import sys
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer
FTPHandler.authorizer = DummyAuthorizer()
FTPHandler.authorizer.add_user("yderp", "yderp", sys.argv[2], perm="elradfmwMT")
FTPHandler.authorizer.add_anonymous(sys.argv[2])
FTPServer(("127.0.0.1", int(sys.argv[1])), FTPHandler).serve_forever()
PY
