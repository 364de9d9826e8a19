#!/usr/bin/env bash
# Builds every project of the solution, then runs every test project under mono and xvfb-run.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build icuMotionAlert.slnx
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
log=$(mktemp)
status=0
# -noreset: Xvfb otherwise resets once its last client has gone, and a test that opens its first
# window during that reset fails with "Could not open display".
for tests in */tests/bin/Debug/net48/*.Tests.dll; do
  xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" mono "$runner" "$tests" -noshadow -parallel none | tee -a "$log" || status=1
done
awk '/Total: / { gsub(",", ""); for (i = 1; i < NF; i++) n[$i] += $(i+1) }
     END { printf "%d passed, %d failed\n", n["Total:"] - n["Failed:"] - n["Skipped:"], n["Failed:"] + n["Errors:"] }' "$log"
rm -f "$log"
exit $status
