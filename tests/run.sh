#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono (xunit console runner).
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/VelmeLor.Tests.vbproj -v q -nologo
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
export MONO_IOMAP=all
if [ -z "${DISPLAY:-}" ]; then run=(xvfb-run -a); else run=(); fi
"${run[@]}" mono "$runner" tests/bin/Debug/net48/VelmeLor.Tests.dll -noshadow "$@"
