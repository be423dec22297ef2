#!/usr/bin/env bash
# Builds everything and runs the tests: starts the SQL Server stand-in (its front on 127.0.0.1:5433),
# builds GALBEREX.sln, runs the xunit tests under mono (headless under Xvfb when there is no display)
# and ends with a line "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
bash stubs/sqlserver/baslat.sh || { echo "0 passed, 1 failed"; exit 1; }
dotnet build GALBEREX.sln -c Release -v q -clp:NoSummary -nologo || { echo "0 passed, 1 failed"; exit 1; }
runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net462/xunit.console.exe)
cikti=tests/bin/Release/net48
sonuc=$(mktemp -d)/sonuc.xml
calistir=(mono "$runner" "$cikti/GALBEREX.Tests.dll" -xml "$sonuc" -parallel none -noshadow)
[ -n "${DISPLAY:-}" ] || calistir=(xvfb-run -a -s "-screen 0 1280x1024x24" "${calistir[@]}")
timeout "${TEST_SURESI:-2400}" "${calistir[@]}"
kod=$?
# libgdiplus can abort the runner natively (a font freed twice by the finalizer thread) and leave it hanging: no results
# file is written then, and the suite runs once more
if [ ! -s "$sonuc" ]; then
  echo "the test runner stopped without results; running the tests once more on a new database"
  pkill -f "$sonuc" ; bash stubs/sqlserver/baslat.sh sifirla >/dev/null
  timeout "${TEST_SURESI:-2400}" "${calistir[@]}"
  kod=$?
fi
gecen=$(grep -o 'passed="[0-9]*"' "$sonuc" 2>/dev/null | head -1 | tr -dc 0-9)
kalan=$(grep -o 'failed="[0-9]*"' "$sonuc" 2>/dev/null | head -1 | tr -dc 0-9)
echo "${gecen:-0} passed, ${kalan:-1} failed"
[ "$kod" -eq 0 ] && [ "${kalan:-1}" -eq 0 ]
