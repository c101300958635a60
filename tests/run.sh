#!/bin/bash
# Builds the program, the stand-ins and the tests, then runs the tests under Mono.
# Windows Forms needs a display: run it under xvfb-run where there is none.
set -e
cd "$(dirname "$0")"
dotnet build -nologo -v:q
runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
MONO_IOMAP=all mono "$runner" bin/Debug/net48/SoldabexConfigurator.Tests.dll -parallel none -noappdomain
