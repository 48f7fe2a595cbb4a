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
# One console run for each test assembly, in the console's own process: Mono's remoting between the console
# and a separate agent process fails now and then on its own, which would lose a whole assembly.
passed=0; failed=0
for dll in $dlls; do
    out="$result/$(basename "$dll").txt"
    xvfb-run -a -s "-screen 0 1280x1024x24" mono "$(nunit_console)" "$dll" --inprocess --noheader --noresult --workers=1 "$@" > "$out" 2>&1
    cat "$out"
    summary=$(grep -m1 -E "^\s*Test Count:" "$out")
    p=$(echo "$summary" | sed -n 's/.*Passed: \([0-9]*\).*/\1/p')
    f=$(echo "$summary" | sed -n 's/.*Failed: \([0-9]*\).*/\1/p')
    if [ -z "$p" ]; then echo "no result from $dll"; p=0; f=1; fi
    passed=$((passed + p)); failed=$((failed + f))
done
echo "${passed} passed, ${failed} failed"
[ "$failed" -eq 0 ]
