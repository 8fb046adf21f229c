#!/usr/bin/env bash
# Runs the test assemblies of the solution's test projects with xunit.runner.console under Mono,
# under Xvfb when there is no display; ends with one line 'N passed, N failed'.
set -u
cd "$(dirname "$0")"
# One X server (Xvfb) for the whole run when there is no display.
if [ -z "${DISPLAY:-}" ]; then exec xvfb-run -a -s "-screen 0 1280x1024x24" bash "$PWD/run.sh" "$@"; fi
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe 2>/dev/null | head -1)
export MONO_IOMAP=all
dlls=()
for p in $(grep -o 'tests\\[^"]*\.Tests\.[cv][sb]proj' ../Calriria.sln | sed 's|^tests\\||; s|\\|/|g'); do
  d=$(dirname "$p"); n=$(basename "${p%.*}")
  [ -f "$d/bin/Debug/$n.dll" ] && dlls+=("$d/bin/Debug/$n.dll")
done
mkdir -p results
passed=0; failed=0
for dll in "${dlls[@]}"; do
  n=$(basename "$dll" .dll); rm -f "results/$n.xml"
  # A hung assembly is stopped (and counts as failed: it writes no result).
  timeout 1200 mono "$runner" "$dll" -noshadow -parallel none -xml "results/$n.xml" | tee "results/$n.log"
  # A busy machine may refuse a test process its X connection: that assembly runs once more.
  if grep -q "Could not open display" "results/$n.log"; then
    rm -f "results/$n.xml"; timeout 1200 mono "$runner" "$dll" -noshadow -parallel none -xml "results/$n.xml"
  fi
  if [ -f "results/$n.xml" ]; then
    p=$(grep -o 'passed="[0-9]*"' "results/$n.xml" | head -1 | grep -o '[0-9]*')
    f=$(grep -o 'failed="[0-9]*"' "results/$n.xml" | head -1 | grep -o '[0-9]*')
    passed=$((passed + ${p:-0})); failed=$((failed + ${f:-0}))
  else
    echo "$n: the runner wrote no result"; failed=$((failed + 1))
  fi
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
