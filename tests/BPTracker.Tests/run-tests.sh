#!/usr/bin/env bash
# Builds everything and runs the tests under Mono, with the xunit runner copied next to the tests
# (Application.StartupPath is the runner's folder). Needs a display: run it under xvfb-run.
set -eo pipefail
cd "$(dirname "$0")/../.."
dotnet build BPTracker.slnx -v q -nologo
dotnet build tests/BPTracker.Tests/BPTracker.Tests.vbproj -v q -nologo
out=tests/BPTracker.Tests/bin/Debug/net48
cp ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/* "$out"/
cd "$out"
LANG=en_US.UTF-8 MONO_IOMAP=all mono xunit.console.exe BPTracker.Tests.dll -noshadow -parallel none -xml results.xml "$@"
