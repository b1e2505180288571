#!/usr/bin/env bash
# The README's test command: starts the stand-ins, builds, and runs the tests under mono with the
# xunit console runner, on $DISPLAY or else on an Xvfb of its own (xvfb-run) with openbox
# (frmZipService closes itself from Activated, which Mono raises only under a window manager),
# with settings kept in a fresh home folder.
set -e
if [ -z "${DISPLAY:-}" ]; then
    exec xvfb-run -a -s "-screen 0 1280x1024x24" bash "$0" --own-display "$@"
fi
if [ "${1:-}" = --own-display ]; then
    shift
    openbox > /dev/null 2>&1 &
    sleep 1
fi
cd "$(dirname "$0")/.."
bash stubs/stand-ins.sh
dotnet build -nologo -v q tests/ORCAPatientCopy.Tests/ORCAPatientCopy.Tests.vbproj
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
cd tests/ORCAPatientCopy.Tests/bin/Debug/net48
export HOME=$(mktemp -d) MONO_IOMAP=all http_proxy=http://127.0.0.1:8000 no_proxy=127.0.0.1,localhost
set +e
mono "$runner" ORCAPatientCopy.Tests.dll -parallel none -noshadow "$@" | tee /tmp/xunit-out.txt
rc=${PIPESTATUS[0]}
sed -nE 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/\1 \2 \3 \4/p' /tmp/xunit-out.txt | tail -1 |
    { read t e f s && echo "$((t - e - f - s)) passed, $((e + f)) failed, $s skipped"; }
exit $rc
