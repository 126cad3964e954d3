#!/usr/bin/env bash
# Starts tRod under Mono. Builds it first (the build is incremental) and works from the folder run/,
# whose folder C: stands in for the Windows system drive C:\ that the Save As form lists.
set -e
cd "$(dirname "$0")"
dotnet build src -c Release -nologo -v q
mkdir -p "run/C:/Users/Public"
cd run
export MONO_IOMAP=all
if [ -n "$DISPLAY" ]; then exec mono ../src/bin/Release/net48/tRod.exe; fi
exec xvfb-run -a mono ../src/bin/Release/net48/tRod.exe
