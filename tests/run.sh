#!/usr/bin/env bash
# Builds both programs and every test project, then runs the tests under Mono inside a virtual display.
set -euo pipefail
cd "$(dirname "$0")/.."
for p in 001_WindowsApplication1/src 002_WindowsApplication1/src tests/*.Tests; do
  dotnet build "$p" -c Debug -nologo -v q
done
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
status=0
for d in tests/*.Tests; do
  n=$(basename "$d")
  LANG=ru_RU.UTF-8 MONO_IOMAP=all xvfb-run -a mono "$runner" "$d/bin/Debug/net48/$n.dll" -noshadow -appdomains denied -parallel none || status=1
done
exit $status
