#!/usr/bin/env bash
# Starts YDERPSYS with what it needs here: the SQL Server stand-in (stubs/SqlServer) on 127.0.0.1:1433,
# the FTP server on 127.0.0.1:2121, then the program under mono (under Xvfb where there is no display).
set -u
cd "$(dirname "$0")"
dotnet build src/YDERPSYS.vbproj -nologo -v q && dotnet build stubs/SqlServer/SqlServer.vbproj -nologo -v q || exit 1
data="$HOME/.yderpsys"; ftp=/var/tmp/yderpsys-ftp
mkdir -p "$data" "$ftp/執行檔" "$ftp/圖檔"
dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll 1433 "$data/yderpsys.db" src/Database/schema.sql & sql=$!
./ftp.sh 2121 "$ftp" >"$data/ftp.log" 2>&1 & ftpd=$!
trap 'kill $sql $ftpd 2>/dev/null' EXIT
sleep 2
export MONO_IOMAP=all FONTCONFIG_FILE="$PWD/fonts.conf"
if [ -n "${DISPLAY:-}" ]; then mono src/bin/Debug/net48/YDERPSYS.exe
else xvfb-run -a -s "-screen 0 1280x1024x24" mono src/bin/Debug/net48/YDERPSYS.exe; fi
