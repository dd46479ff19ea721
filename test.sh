#!/usr/bin/env bash
# Builds everything and runs all tests under Mono, the forms under Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build ObviVio.slnx
export MONO_IOMAP=all
runner="$(find "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48" -name xunit.console.exe)"
xvfb-run -a -s "-screen 0 1024x768x24" mono "$runner" \
  Uninstall/tests/bin/Debug/net48/Uninstall.Tests.dll \
  ObviVio/tests/bin/Debug/net48/ObviVio.Tests.dll -parallel none
