#!/usr/bin/env bash
# Runs the tests one test to a Mono process: all classes, or those named (bash tests/run.sh CommsTests).
# Each test starts the program in an application domain of its own. Mono's runtime, with several
# such domains' Windows Forms and GDI+ in one process, now and then crashes in its garbage collector,
# so a process holds one test's programs only. Should it still crash (the process dies by a signal:
# exit code above 1), the test runs again, three times at most; a failed test (exit code 1) does not.
cd "$(dirname "$0")/.."
bin=src/bin/Debug/net48
classes=("$@")
[ ${#classes[@]} -gt 0 ] || for file in tests/*Tests.vb; do classes+=("$(basename "$file" .vb)"); done
rc=0
for class in "${classes[@]}"; do
    for method in $(awk '/^ *<(Skippable)?Fact>/ { fact = 1; next } fact && /Public Sub/ { sub(/\(.*/, ""); print $3 } { fact = 0 }' "tests/$class.vb"); do
        for attempt in 1 2 3; do
            mono $bin/xunit.console.exe $bin/SPLINK.Tests.dll -noshadow -appdomains denied -method "SPLINK.Tests.$class.$method"
            result=$?
            [ $result -gt 1 ] || break
            echo "Mono crashed (exit code $result) running $class.$method; attempt $attempt of 3."
        done
        [ $result -eq 0 ] || rc=1
    done
done
exit $rc
