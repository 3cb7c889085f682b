#!/usr/bin/env bash
# Builds both programs with their tests and runs every test under Mono.
# Needs the MariaDB user zenrano (see README) and an X display (DISPLAY, e.g. Xvfb :99).
set -e
cd "$(dirname "$0")"
dotnet build -nologo -v q 001_ZenraNo/tests/ZenraNo.Tests.vbproj
dotnet build -nologo -v q 002_Starter/tests/Starter.Tests.vbproj
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
MONO_IOMAP=all MONO_WINFORMS_XIM_STYLE=disabled mono "$runner" 001_ZenraNo/tests/bin/Debug/net48/ZenraNo.Tests.dll 002_Starter/tests/bin/Debug/net48/Starter.Tests.dll -parallel none -noappdomain
