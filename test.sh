#!/usr/bin/env bash
# Builds every part, the stand-ins in stubs/ and the tests, then runs each part's tests under Mono
# in a virtual X display. Fails when the build or any test fails.
cd "$(dirname "$0")"
dotnet build all.proj || exit 1
packages=$(dotnet nuget locals global-packages --list | sed 's/^[^:]*: *//')
status=0
for tests in 0*/tests/bin/*.Tests.dll; do
  xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" "$tests" || status=1
done
exit $status
