#!/usr/bin/env bash
# Starts the program: brings up the SQL Server stand-in, builds, and runs GALBEREX.exe under Mono
# (under Xvfb when there is no display).
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
bash stubs/sqlserver/baslat.sh || exit 1
dotnet build src/GALBEREX.vbproj -c Release -v q -clp:NoSummary -nologo || exit 1
cd src/bin/Release/net48
calistir=(mono GALBEREX.exe)
[ -n "${DISPLAY:-}" ] || calistir=(xvfb-run -a -s "-screen 0 1280x1024x24" "${calistir[@]}")
exec "${calistir[@]}"
