#!/bin/bash
# Builds the program and its tests, then runs them under Mono with the stand-in programs first
# on PATH. Needs DISPLAY (Xvfb).
set -e
cd "$(dirname "$0")/.."
dotnet build tests/App.Tests.vbproj -v q -nologo
cd tests/bin
set +e
PATH="$(cd ../../stubs/bin && pwd):$PATH" MONO_IOMAP=all timeout -k 10 900 mono --debug xunit.console.exe App.Tests.dll -noappdomain -parallel none -verbose > test.log 2>&1
rc=$?
grep -v '^ *at \|ThreadAbortException\|\[STARTING\]\|\[FINISHED\]' test.log
[ $rc = 124 ] && echo "timed out; the last test begun: $(grep -o '[^ ]* \[STARTING\]' test.log | tail -1)"
grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*' test.log | awk -F'[:,] *' '{ print "xunit: " $2 - $4 - $6 " passed, " $4 + $6 " failed" }'
exit $rc
