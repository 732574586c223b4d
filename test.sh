#!/usr/bin/env bash
# Builds the program, the stand-ins and the tests, starts the SQL Server stand-in (fresh catalogs)
# and a virtual desktop with a window manager when none is running, then runs the tests under
# Mono. See README.md.
set -eu
here=$(cd "$(dirname "$0")" && pwd)
dotnet build "$here/tests/ObbeVan.Tests/ObbeVan.Tests.vbproj" -nologo -v q
dotnet build "$here/stubs/SqlServer/SqlServer.vbproj" -nologo -v q
grep -q 'onlinedb\.example' /etc/hosts || echo "127.0.0.1 onlinedb.example" >> /etc/hosts
data=$(mktemp -d)
dotnet "$here/stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll" "$here/src/Database" "$data" > "$data/sqlserver.log" 2>&1 &
server=$!
trap 'kill $server 2>/dev/null; [ -n "${xvfb:-}" ] && kill $xvfb 2>/dev/null; true' EXIT
for _ in $(seq 100); do (exec 3<>/dev/tcp/127.0.0.1/43279) 2>/dev/null && break; sleep 0.2; done
kill -0 $server 2>/dev/null || { cat "$data/sqlserver.log"; echo "The SQL Server stand-in did not start (is another one running?)"; exit 1; }
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :77 -screen 0 1280x1024x24 > /dev/null 2>&1 & xvfb=$!
  export DISPLAY=:77
  sleep 1
  openbox > /dev/null 2>&1 &
  sleep 1
fi
runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
MONO_IOMAP=all LANG=en_AU.UTF-8 TZ=Australia/Brisbane ALSA_CONFIG_PATH="$here/stubs/SoundCard/asound.conf" mono "$runner" "$here/tests/ObbeVan.Tests/bin/Debug/net48/ObbeVan.Tests.dll" -parallel none -noappdomain "$@"
