# Sourced (". stubs/WebServices/start.sh" from the repository root) by test.sh, start.sh and by hand.
# Builds the stand-in web services if needed, starts them (certificates are made at their start), trusts
# their CA for Mono, waits until they answer, and exports the proxy variables that point the code at them.
# STANDIN_SRC (project folder), STANDIN_PORT and STANDIN_DATA may be set before; standin_stop stops it.
STANDIN_SRC=${STANDIN_SRC:-stubs/WebServices}
STANDIN_PORT=${STANDIN_PORT:-18080}
# A port another program holds is passed over for the next free one.
while (exec 3<>"/dev/tcp/127.0.0.1/$STANDIN_PORT") 2>/dev/null; do STANDIN_PORT=$((STANDIN_PORT + 1)); done
STANDIN_DATA=${STANDIN_DATA:-$(pwd)/stubs/.work/data-$STANDIN_PORT}
standin_stop() { [ -n "${STANDIN_PID:-}" ] && kill "$STANDIN_PID" 2>/dev/null; STANDIN_PID=; }
standin_stop
dotnet build "$STANDIN_SRC/WebServices.vbproj" -nologo -v q -clp:ErrorsOnly >&2 || return 1
rm -rf "$STANDIN_DATA/files"; mkdir -p "$STANDIN_DATA"; : > "$STANDIN_DATA/log.txt"
mono "$STANDIN_SRC/bin/Debug/net48/WebServices.exe" --port "$STANDIN_PORT" --data "$STANDIN_DATA" > "$STANDIN_DATA/out.txt" 2>&1 &
STANDIN_PID=$!
for _ in $(seq 1 120); do
    grep -q "^ready" "$STANDIN_DATA/out.txt" 2>/dev/null && break
    kill -0 "$STANDIN_PID" 2>/dev/null || { cat "$STANDIN_DATA/out.txt" >&2; return 1; }
    sleep 0.5
done
grep -q "^ready" "$STANDIN_DATA/out.txt" || { echo "stand-in did not start" >&2; return 1; }
cert-sync --quiet --user "$(dirname "$STANDIN_DATA")/ca.crt" >/dev/null 2>&1
export http_proxy=http://127.0.0.1:$STANDIN_PORT https_proxy=http://127.0.0.1:$STANDIN_PORT
export HTTP_PROXY=$http_proxy HTTPS_PROXY=$https_proxy no_proxy=127.0.0.1,localhost NO_PROXY=127.0.0.1,localhost
echo "stand-in web services: proxy $http_proxy (log $STANDIN_DATA/log.txt)" >&2
