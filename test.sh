#!/usr/bin/env bash
# Builds everything, starts what the tests need, and runs the tests under Xvfb and Mono.
set -euo pipefail
cd "$(dirname "$0")"
export LANG=th_TH.UTF-8 MONO_IOMAP=all FONTCONFIG_FILE=$PWD/fonts.conf
dotnet build MelnoFen.slnx -nologo -v q
export MELNOFEN_RUN=$(mktemp -d)
run=$MELNOFEN_RUN
trap './services.sh stop "$run"' EXIT
./services.sh start "$run"
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
log=$(mktemp)
set +e
xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  tests/MelnoFen.Tests/bin/Debug/net48/MelnoFen.Tests.dll | tee "$log"
status=${PIPESTATUS[0]}
set -e
awk '/Total:/ { gsub(",", ""); for (i = 1; i < NF; i++) n[$i] = $(i + 1);
  print n["Total:"] - n["Failed:"] - n["Errors:"] - n["Skipped:"] " passed, " n["Failed:"] + n["Errors:"] " failed" }' "$log"
exit "$status"
