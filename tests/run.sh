#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, runs the tests on a virtual display, and ends
# with the line "N passed, N failed".
set -o pipefail
cd "$(dirname "$0")/.."
rm -f /tmp/calculateur-xvfb.num
Xvfb -displayfd 3 -noreset -screen 0 1280x1024x24 > /dev/null 2>&1 3> /tmp/calculateur-xvfb.num &
xvfb=$!
trap 'kill $xvfb 2>/dev/null' EXIT
for i in $(seq 50); do [ -s /tmp/calculateur-xvfb.num ] && break; sleep 0.1; done
export DISPLAY=":$(head -1 /tmp/calculateur-xvfb.num)" MONO_IOMAP=all
dotnet test tests/CalculateurAlsaren.Tests.vbproj -c Release "$@" 2>&1 | tee /tmp/calculateur-tests.log
status=$?
summary=$(grep -E "(Passed|Failed)! +- Failed: +[0-9]+, Passed: +[0-9]+" /tmp/calculateur-tests.log | tail -1)
[ -n "$summary" ] || exit 1
failed=$(sed -E 's/.*Failed: +([0-9]+),.*/\1/' <<< "$summary")
passed=$(sed -E 's/.*Passed: +([0-9]+),.*/\1/' <<< "$summary")
echo "$passed passed, $failed failed"
exit $status
