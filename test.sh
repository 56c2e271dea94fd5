#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono on a virtual display, with a
# home folder of their own (Mono's file dialogs start in its Desktop folder).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/PluralMediaPlayer.Tests/PluralMediaPlayer.Tests.vbproj
RUNNER="${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe"
export HOME="$(mktemp -d)" MONO_IOMAP=all LANG=ja_JP.UTF-8
export XDG_CONFIG_HOME="$HOME/.config"
mkdir -p "$HOME/Desktop"
xvfb-run -a -s "-screen 0 1600x1000x24" mono "$RUNNER" \
  tests/PluralMediaPlayer.Tests/bin/Debug/net48/PluralMediaPlayer.Tests.dll --noresult "$@"
