#!/usr/bin/env bash
# Builds every project of Security.slnx, then runs each test assembly with xunit's console runner
# under mono and ends with the line "N passed, N failed".
set -u
cd "$(dirname "$0")"
dotnet build Security.slnx -nologo -v q || exit 1
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
passed=0 failed=0
for dll in $(find . -path '*/tests/*bin/Debug/net48/*.Tests.dll'); do
  xml="${dll%.dll}.results.xml"
  rm -f "$xml"
  mono "$runner" "$dll" -parallel none -noshadow -xml "$xml"
  counts=$(sed -n 's/.*<assembly [^>]* passed="\([0-9]*\)" failed="\([0-9]*\)".*/\1 \2/p' "$xml" 2>/dev/null)
  [ -n "$counts" ] || counts="0 1"
  set -- $counts
  passed=$((passed + $1)) failed=$((failed + $2))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
