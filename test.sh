#!/usr/bin/env bash
# Builds both programs, the stand-ins in stubs/ and the tests, then runs every test under Mono in Xvfb.
set -uo pipefail
cd "$(dirname "$0")"
dotnet build SNS.slnx -c Release -nologo -v:q || exit 1
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export MONO_IOMAP=all
status=0 passed=0 failed=0
for dll in 001_SNSUpgradeWizard/tests/bin/Release/net48/SNSUpgradeWizard.Tests.dll \
           002_WelroRio/tests/bin/Release/net48/WelroRio.Tests.dll; do
  out=$(xvfb-run -a mono "$runner" "$dll" -noshadow -parallel none 2>&1) || status=1
  echo "$out"
  total=$(echo "$out" | sed -nE 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/\1 \2 \3/p' | tail -1)
  [ -z "$total" ] && { status=1; continue; }
  set -- $total
  passed=$((passed + $1 - $2 - $3)); failed=$((failed + $2 + $3))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && exit $status || exit 1
