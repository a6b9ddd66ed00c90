#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under mono and Xvfb.
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/YDERPSYS.Tests.vbproj -nologo -v q -clp:ErrorsOnly || exit 1
runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# A home of its own, so that the file dialogs start from no folder remembered by earlier runs (~/.mono).
export MONO_IOMAP=all FONTCONFIG_FILE="$PWD/fonts.conf" HOME="$(mktemp -d)"
rm -f tests/bin/results.xml
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" \
  tests/bin/Debug/net48/YDERPSYS.Tests.dll -parallel none -noappdomain -xml tests/bin/results.xml "$@"
# Mono's Windows Forms may crash in a finalizer while the runner exits; the results file has the verdict.
grep -q '<assembly [^>]* failed="0"[^>]* errors="0"' tests/bin/results.xml 2>/dev/null
