#!/usr/bin/env bash
# Builds every project and runs all tests under Mono (inside xvfb-run, against the database stand-in).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build pelrevik.sln -c Release -nologo -v q -clp:ErrorsOnly
[ -x stubs/SqlServer/start ] && bash stubs/SqlServer/start
export MONO_IOMAP=all LANG=ja_JP.UTF-8
pass=0; fail=0
for t in tests/*/bin/Release/*.Tests.dll; do
  dir=$(dirname "$t")
  timeout 1500 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$dir/xunit.console.exe" "$t" -nologo -noappdomain -parallel none -xml "$dir/result.xml" || true
  pass=$((pass + $(grep -o 'passed="[0-9]*"' "$dir/result.xml" | head -1 | tr -dc 0-9)))
  fail=$((fail + $(grep -o 'failed="[0-9]*"' "$dir/result.xml" | head -1 | tr -dc 0-9)))
done
echo "$pass passed, $fail failed"
[ "$fail" -eq 0 ] && [ "$pass" -gt 0 ]
