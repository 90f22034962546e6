#!/usr/bin/env bash
# Builds the program and its tests and runs them under Mono and Xvfb; installs what is missing.
# Ends with a line "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")/.."
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null || ! command -v xauth >/dev/null; then
    apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete xvfb xauth >/dev/null || exit 1
fi
export MONO_IOMAP=all
dotnet build src/nornelio.vbproj -nologo -v q || exit 1
out=$(mktemp)
xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test tests/nornelio.Tests.vbproj -nologo 2>&1 | tee "$out"
status=${PIPESTATUS[0]}
summary=$(grep -E "(Passed|Failed)! +- Failed: +[0-9]+, Passed: +[0-9]+" "$out" | tail -1)
failed=$(echo "$summary" | sed -E 's/.*Failed: +([0-9]+),.*/\1/')
passed=$(echo "$summary" | sed -E 's/.*Passed: +([0-9]+),.*/\1/')
rm -f "$out"
if [ -z "$summary" ]; then passed=0; failed=1; fi
echo "$passed passed, $failed failed"
[ "$status" -eq 0 ] && [ "$failed" -eq 0 ]
