# Shared by test.sh and start.sh: installs what the build and runs need, and starts the stand-ins.
export MONO_IOMAP=all
export DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1

install_prerequisites() {
    local need=()
    command -v mono >/dev/null || need+=(mono-complete)
    command -v xvfb-run >/dev/null || need+=(xvfb)
    command -v xauth >/dev/null || need+=(xauth)
    command -v ffmpeg >/dev/null || need+=(ffmpeg)
    command -v openssl >/dev/null || need+=(openssl)
    command -v gs >/dev/null || need+=(ghostscript)
    command -v apache2 >/dev/null || need+=(apache2)
    ldconfig -p | grep -q "libsqlite3.so.0" || need+=(libsqlite3-0)
    if [ ${#need[@]} -gt 0 ]; then
        echo "installing: ${need[*]}"
        apt-get update -qq >/dev/null && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null || { echo "apt-get install failed"; return 1; }
    fi
}

nunit_console() {
    local root
    root=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
    echo "$root/nunit.consolerunner/3.16.3/tools/nunit3-console.exe"
}

# Starts every stand-in that stubs/ holds a start script for (each prints what it exports and defines a
# function NAME_stop); all of them are stopped when the calling script exits.
start_standins() {
    local s
    trap 'for f in $(compgen -A function | grep "_stop$"); do $f; done' EXIT
    trap 'exit 143' INT TERM
    for s in stubs/*/start.sh; do
        [ -f "$s" ] || continue
        # shellcheck disable=SC1090
        . "$s" || { echo "stand-in $s failed to start"; return 1; }
    done
}
