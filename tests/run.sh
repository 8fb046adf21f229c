#!/usr/bin/env bash
# Runs the test assemblies of the solution's test projects with xunit.runner.console under Mono,
# under Xvfb when there is no display; ends with one line 'N passed, N failed'.
set -u
cd "$(dirname "$0")"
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
  n=$(basename "$dll" .dll)
  if [ -n "${DISPLAY:-}" ]; then
    mono "$runner" "$dll" -noshadow -parallel none -xml "results/$n.xml"
  else
    xvfb-run -a mono "$runner" "$dll" -noshadow -parallel none -xml "results/$n.xml"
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
