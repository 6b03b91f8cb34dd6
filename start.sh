#!/usr/bin/env bash
# Builds the program, starts what it needs, then runs it under Mono.
set -euo pipefail
cd "$(dirname "$0")"
export LANG=th_TH.UTF-8 MONO_IOMAP=all FONTCONFIG_FILE=$PWD/fonts.conf
dotnet build MelnoFen.slnx -nologo -v q
trap './services.sh stop run' EXIT
./services.sh start run
mono src/bin/Debug/net48/MelnoFen.exe
