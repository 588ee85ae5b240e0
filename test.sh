#!/bin/bash
# Builds everything in the root build and runs the tests under Mono (and Xvfb, for the tests
# that make controls). Results: tests/bin/results.xml; what the runner prints: tests/bin/runner.log;
# what Xvfb tells: tests/bin/xvfb.log.
set -e
cd "$(dirname "$0")"
dotnet build velvatix.sln -nologo -v q -clp:ErrorsOnly
bash stubs/SqlServer/services.sh start
trap 'bash stubs/SqlServer/services.sh stop' EXIT
export MONO_IOMAP=all
RUNNER="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# The runner has 20 minutes. Where the Mono runtime dies by a signal or hangs before the results
# are written, and no test has failed, the runner starts once more; a second crash fails the run.
for try in 1 2; do
    rm -f tests/bin/results.xml
    timeout -k 30 1200 xvfb-run -a -e tests/bin/xvfb.log mono "$RUNNER" tests/bin/Debug/velvatix.Tests.dll \
        -xml tests/bin/results.xml -parallel none -noappdomain "$@" 2>&1 | tee tests/bin/runner.log
    rc=${PIPESTATUS[0]}
    if [ -f tests/bin/results.xml ] || { [ "$rc" != 124 ] && [ "$rc" -le 128 ]; } || grep -q '\[FAIL\]' tests/bin/runner.log; then exit "$rc"; fi
    echo "test.sh: the Mono runtime crashed or hung (exit code $rc) before the results were written"
    [ "$try" = 1 ] && echo "test.sh: no test had failed; the runner starts once more"
done
exit "$rc"
