#!/bin/bash
# Builds everything in the root build and runs the tests under Mono (and Xvfb, for the tests
# that make controls). Results: tests/bin/results.xml; what Xvfb tells: tests/bin/xvfb.log.
set -e
cd "$(dirname "$0")"
dotnet build velvatix.sln -nologo -v q -clp:ErrorsOnly
bash stubs/SqlServer/services.sh start
trap 'bash stubs/SqlServer/services.sh stop' EXIT
export MONO_IOMAP=all
RUNNER="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
xvfb-run -a -e tests/bin/xvfb.log mono "$RUNNER" tests/bin/Debug/velvatix.Tests.dll -xml tests/bin/results.xml -parallel none -noappdomain "$@"
