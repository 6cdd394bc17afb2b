#!/usr/bin/env bash
# Builds ValvaTo and its two test projects and runs all tests under mono with xunit's console runner.
set -eu
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build 001_BaseClassesWebUIWebControls/Tests/BaseClasses.Tests.csproj -nologo -v q
dotnet build 002_ValvaTo/Tests/ValvaTo.Tests.vbproj -nologo -v q
runner=$(find "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3" -name xunit.console.exe -path '*net48*' | head -1)
mono "$runner" 001_BaseClassesWebUIWebControls/Tests/bin/Debug/net48/BaseClasses.Tests.dll 002_ValvaTo/Tests/bin/Debug/net48/ValvaTo.Tests.dll -parallel none
