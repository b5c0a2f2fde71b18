#!/usr/bin/env bash
# Builds every part, then runs the tests under Mono in a virtual display, with the settings in a
# fresh home folder. Ends with the line "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build CyneTro.slnx -nologo -v q || exit 1
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
out=$(mktemp)
HOME=$(mktemp -d) MONO_IOMAP=all PATH="$PWD/stubs:$PATH" xvfb-run -a -s "-screen 0 1024x768x24 -noreset" mono "$runner" \
  tests/CyneTro.Tests/bin/Debug/net48/CyneTro.Tests.dll -noappdomain -parallel none | tee "$out"
rc=${PIPESTATUS[0]}
sed -nE 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/\1 \2 \3 \4/p' "$out" |
  { read -r t e f s && echo "$((t - e - f - s)) passed, $((e + f)) failed, $s skipped"; }
exit "$rc"
