#!/usr/bin/env bash
# Starts the program as a shop runs it: the SQL Server stand-in (both catalogs), the hosts entry
# for the online database, the registry values, the working folder with the settings file, then
# `mono ObbeVan.exe` there. Needs a desktop: DISPLAY set (Xvfb here). See README.md.
set -eu
here=$(cd "$(dirname "$0")" && pwd)
work=${OBBEVAN_WORK:-$here/work}
store=$(head -n 1 "$here/src/Settings/DalviVia.txt")

dotnet build "$here/src/ObbeVan.vbproj" -nologo -v q
dotnet build "$here/stubs/SqlServer/SqlServer.vbproj" -nologo -v q
mkdir -p "$work/C:/ElrodexPOS/DalviVia" "$work/data"
if ! (exec 3<>/dev/tcp/127.0.0.1/43279) 2>/dev/null; then
  nohup dotnet "$here/stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll" "$here/src/Database" "$work/data" > "$work/sqlserver.log" 2>&1 &
  for _ in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/43279) 2>/dev/null && break; sleep 0.2; done
fi
grep -q 'onlinedb\.example' /etc/hosts || echo "127.0.0.1 onlinedb.example" >> /etc/hosts
csharp -e "var k = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(\"Software\\\\POS Inc.\"); k.SetValue(\"onlineID\", $store); k.SetValue(\"serverIP\", \"localhost\"); k.Close();"
cp "$here/src/Settings/DalviVia.txt" "$here/src/Settings/beeper.wav" "$work/C:/ElrodexPOS/DalviVia/"
cd "$work"
[ "${1:-}" = "--setup-only" ] && exit 0
MONO_IOMAP=all LANG=en_AU.UTF-8 TZ=Australia/Brisbane ALSA_CONFIG_PATH="$here/stubs/SoundCard/asound.conf" exec mono "$here/src/bin/Debug/net48/ObbeVan.exe"
