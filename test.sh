#!/usr/bin/env bash
# Builds the whole solution and runs every test project under Mono and Xvfb.
# Installs what is missing first. Ends with the line "N passed, N failed".
set -u
cd "$(dirname "$0")"
. ./scripts/env.sh
install_prerequisites || exit 1

dotnet build SocialMediaFactory.sln -nologo -v q -clp:ErrorsOnly || { echo "build failed"; echo "0 passed, 1 failed"; exit 1; }

start_standins || exit 1

dlls=$(ls tests/*/bin/Debug/net48/*.Tests.dll 2>/dev/null)
[ -n "$dlls" ] || { echo "no test assembly"; echo "0 passed, 1 failed"; exit 1; }
result=$(mktemp -d)
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$(nunit_console)" $dlls --noheader --workers=1 --work="$result" "$@" 2>&1 | tee "$result/out.txt"
rc=${PIPESTATUS[0]}
summary=$(grep -m1 -E "^\s*Test Count:" "$result/out.txt")
passed=$(echo "$summary" | sed -n 's/.*Passed: \([0-9]*\).*/\1/p')
failed=$(echo "$summary" | sed -n 's/.*Failed: \([0-9]*\).*/\1/p')
[ -n "$passed" ] || { passed=0; failed=1; }
echo "${passed} passed, ${failed} failed"
[ "$rc" -eq 0 ] && [ "$failed" -eq 0 ]
