#!/bin/bash
# Builds the program, the stand-ins and the tests, then runs the tests under Mono.
# Windows Forms needs a display: run it under xvfb-run where there is none.
# The runner is copied beside the program: the program looks for its culture folders there.
set -e
cd "$(dirname "$0")"
dotnet build -nologo -v:q
runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
cp "$(dirname "$runner")"/xunit.* bin/Debug/net48/
MONO_IOMAP=all mono bin/Debug/net48/xunit.console.exe bin/Debug/net48/SoldabexConfigurator.Tests.dll -parallel none -noappdomain
