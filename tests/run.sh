#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono from the test output folder
# (Application.StartupPath is the running exe's folder, where SMGS.sql and Settings.xml lie).
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/STUDENTMANAGEMENTSYSTEM.Tests -nologo -v q
out=tests/STUDENTMANAGEMENTSYSTEM.Tests/bin/Debug/net48
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: *//')
cp -r "$packages/xunit.runner.console/2.9.3/tools/net472/." "$out/"
cd "$out"
rm -f SMGS.mdb desktop.log
# The desktop's document viewer and printer are hosts: here they only log what the program hands them.
mkdir -p desktop-bin
for cmd in xdg-open lp; do printf '#!/bin/sh\necho "%s $*" >> "%s/desktop.log"\n' "$cmd" "$PWD" > desktop-bin/$cmd; chmod +x desktop-bin/$cmd; done
export PATH="$PWD/desktop-bin:$PATH"
set +e
LANG=en_GB.UTF-8 MONO_IOMAP=all mono xunit.console.exe STUDENTMANAGEMENTSYSTEM.Tests.dll -parallel none -noshadow -noappdomain "$@" | tee xunit-out.txt
rc=${PIPESTATUS[0]}
set -e
awk '/Total: /{gsub(",","");for(i=1;i<=NF;i++){if($i=="Total:")t=$(i+1);if($i=="Errors:")e=$(i+1);if($i=="Failed:")f=$(i+1);if($i=="Skipped:")s=$(i+1)}} END{printf "%d passed, %d failed, %d skipped\n", t-f-s-e, f+e, s}' xunit-out.txt
# Mono may crash in a finalizer as the runner exits, after the summary: the summary decides.
grep -q "Total: [0-9]*, Errors: 0, Failed: 0," xunit-out.txt || { echo "tests failed or did not finish (runner exit $rc)"; exit 1; }
