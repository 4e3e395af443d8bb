#!/usr/bin/env bash
# Runs the tests one class to a Mono process: all classes, or those named (bash tests/run.sh CommsTests).
# Each test starts the program in an application domain of its own; Mono's runtime, after many such
# domains with Windows Forms in one process, at times crashes in its garbage collector.
cd "$(dirname "$0")/.."
bin=src/bin/Debug/net48
classes=("$@")
[ ${#classes[@]} -gt 0 ] || for file in tests/*Tests.vb; do classes+=("$(basename "$file" .vb)"); done
rc=0
for class in "${classes[@]}"; do
    mono $bin/xunit.console.exe $bin/SPLINK.Tests.dll -noshadow -class "SPLINK.Tests.$class" || rc=1
done
exit $rc
