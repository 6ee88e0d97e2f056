#!/usr/bin/env bash
# Builds ScreenDoc, its stand-ins and its tests, and runs the tests one at a time under Xvfb with two
# screens, with the stand-in for the Windows font, in a home of their own so that the settings they
# write stay apart from yours.
set -eu
cd "$(dirname "$0")/.."
dotnet build tests/ScreenDoc.Tests
out=tests/ScreenDoc.Tests/bin/Debug/net48
FONTCONFIG_FILE=$PWD/stubs/fonts/fonts.conf HOME=$(mktemp -d) MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x800x24 -screen 1 1280x800x24 +xinerama" \
  mono $out/xunit.console.exe $out/ScreenDoc.Tests.dll -parallel none -noshadow
