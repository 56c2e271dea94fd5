#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono on a virtual display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/PluralMediaPlayer.Tests/PluralMediaPlayer.Tests.vbproj
export MONO_IOMAP=all XDG_CONFIG_HOME="$(mktemp -d)"
xvfb-run -a -s "-screen 0 1600x1000x24" mono \
  "${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe" \
  tests/PluralMediaPlayer.Tests/bin/Debug/net48/PluralMediaPlayer.Tests.dll --noresult
