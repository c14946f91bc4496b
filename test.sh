#!/bin/bash
# Builds everything (build.sh) and runs the C# and Visual Basic tests under Mono and Xvfb.
set -e
cd "$(dirname "$0")"
./build.sh
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all CARD_STUB_CARDS=2
status=0
for t in tests/Motion_Nevagitor.Tests/bin/Debug/net48/Motion_Nevagitor.Tests.dll tests/Project1.Tests/bin/Debug/net48/Project1.Tests.dll; do
    xvfb-run -a mono "$runner" "$t" -noshadow -parallel none || status=1
done
exit $status
