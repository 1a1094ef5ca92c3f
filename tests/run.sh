#!/bin/bash
# Builds the solution and runs every test project under Mono with xunit.runner.console.
# Last line: "N passed, N failed" (the runners' counts); exits non-zero on a build error, a failed test or
# a runner that ends without its summary (a crash or a hang stopped by the timeout).
cd "$(dirname "$0")/.."
# MONO_WINFORMS_XIM_STYLE=disabled: Mono's X input method can corrupt its heap when many windows come and go (a native crash in XCreateIC).
export MONO_IOMAP=all MONO_WINFORMS_XIM_STYLE=disabled LANG=${LANG:-en_US.UTF-8}
dotnet build Phoenix.sln -c Debug -v q -nologo || { echo "0 passed, 1 failed"; exit 1; }
RUNNER=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
# The forms need a display: each runner gets its own Xvfb.
command -v xvfb-run >/dev/null && XVFB="xvfb-run -a -s '-screen 0 1280x1024x24'"
iPassed=0; iFailed=0; iRc=0
for sDll in tests/*/bin/Debug/net48/*.Tests.dll; do
  sOut=$( (cd "$(dirname "$sDll")" && eval timeout 1500 ${XVFB:-} mono "$RUNNER" "$(basename "$sDll")" -noshadow -parallel none -appdomains denied) 2>&1 )
  echo "$sOut"
  sLine=$(echo "$sOut" | grep -E "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+" | tail -1)
  [ -z "$sLine" ] && { iRc=1; iFailed=$((iFailed+1)); continue; }
  iTotal=$(echo "$sLine" | sed -E 's/.*Total: ([0-9]+).*/\1/'); iF=$(echo "$sLine" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
  iE=$(echo "$sLine" | sed -E 's/.*Errors: ([0-9]+).*/\1/'); iS=$(echo "$sLine" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
  iPassed=$((iPassed+iTotal-iF-iS)); iFailed=$((iFailed+iF+iE))
done
[ $iFailed -gt 0 ] && iRc=1
echo "$iPassed passed, $iFailed failed"
exit $iRc
