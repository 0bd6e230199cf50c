#!/usr/bin/env bash
# Builds every project into bin/ and runs every test under Mono in a virtual X display.
set -eu
cd "$(dirname "$0")"
dotnet build RaltaTec.slnx -nologo -v q
export MONO_IOMAP=all
# The runner sits beside the tests, so that the program folder the forms look for is bin/tests.
cp "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/* bin/tests/
runner=bin/tests/xunit.console.exe
# Each test assembly runs in a process of its own: Mono's WinForms keeps one application domain.
status=0
: > bin/tests/results.txt
for tests in bin/tests/RaltaTec.VbTests.dll bin/tests/RaltaTec.CsTests.dll; do
  xvfb-run -a mono "$runner" "$tests" -noshadow | tee -a bin/tests/results.txt
  [ "${PIPESTATUS[0]}" = 0 ] || status=1
done
awk '/Total: [0-9]+, Errors/ { gsub(",", ""); t += $3; e += $5; f += $7; s += $9 }
     END { print (t - e - f - s) " passed, " (e + f) " failed, " s " skipped" }' bin/tests/results.txt
exit $status
