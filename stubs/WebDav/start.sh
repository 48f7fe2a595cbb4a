# The WebDAV server for 007_PrireLorWebDav's tests: a private instance of Debian's apache2 with mod_dav,
# mod_dav_fs and basic authentication (a user made by htpasswd), listening on a free 127.0.0.1 port.
# Sourced (". stubs/WebDav/start.sh" from the repository root) by test.sh like every stubs/*/start.sh.
# Its config, ServerRoot, PidFile, logs and DocumentRoot live under WEBDAV_DIR (default
# stubs/.work/webdav); each start begins with an empty share. Exports WEBDAV_SERVER (http://127.0.0.1:port), WEBDAV_BASE (/dav/),
# WEBDAV_URL (both joined), WEBDAV_USER and WEBDAV_PASS; webdav_stop stops it.
# Needs apache2 (apt-get install -y apache2); without it the WebDAV tests are skipped.
WEBDAV_DIR=${WEBDAV_DIR:-$(pwd)/stubs/.work/webdav}
webdav_stop() {
    local pidfile="$WEBDAV_DIR/run/httpd.pid"
    [ -f "$pidfile" ] && kill "$(cat "$pidfile")" 2>/dev/null
    rm -f "$pidfile"
    unset WEBDAV_SERVER WEBDAV_BASE WEBDAV_URL WEBDAV_USER WEBDAV_PASS
}
webdav_start() {
    local apache; apache=$(command -v apache2 || echo /usr/sbin/apache2)
    [ -x "$apache" ] || { echo "WebDAV: apache2 is not installed (apt-get install -y apache2); WebDAV tests are skipped" >&2; return 0; }
    local mods=/usr/lib/apache2/modules
    local dir="$WEBDAV_DIR"
    webdav_stop
    rm -rf "$dir/htdocs" "$dir/lock"
    mkdir -p "$dir/htdocs/dav" "$dir/logs" "$dir/run" "$dir/lock"
    local port
    for port in $(seq 18400 18499); do
        (echo > /dev/tcp/127.0.0.1/$port) 2>/dev/null || break
    done
    local user=smf pass="dav-$RANDOM$RANDOM"
    htpasswd -bc "$dir/htpasswd" "$user" "$pass" >/dev/null 2>&1 || { echo "WebDAV: htpasswd failed" >&2; return 1; }
    local runas=""
    if [ "$(id -u)" = 0 ]; then
        # apache2 will not serve as root: the share and lock folders belong to www-data.
        chown -R www-data:www-data "$dir/htdocs" "$dir/lock"
        runas="User www-data
Group www-data"
    fi
    cat > "$dir/httpd.conf" <<CONF
ServerRoot "$dir"
ServerName 127.0.0.1
Listen 127.0.0.1:$port
PidFile "$dir/run/httpd.pid"
DefaultRuntimeDir "$dir/run"
ErrorLog "$dir/logs/error.log"
LogFormat "%h %u \"%r\" %>s %b" common
CustomLog "$dir/logs/access.log" common
$runas
LoadModule mpm_prefork_module $mods/mod_mpm_prefork.so
LoadModule authn_core_module $mods/mod_authn_core.so
LoadModule authn_file_module $mods/mod_authn_file.so
LoadModule authz_core_module $mods/mod_authz_core.so
LoadModule authz_user_module $mods/mod_authz_user.so
LoadModule auth_basic_module $mods/mod_auth_basic.so
LoadModule dav_module $mods/mod_dav.so
LoadModule dav_fs_module $mods/mod_dav_fs.so
StartServers 2
MinSpareServers 1
MaxSpareServers 4
DocumentRoot "$dir/htdocs"
DavLockDB "$dir/lock/DavLock"
<Directory "$dir/htdocs">
    Require all denied
</Directory>
<Directory "$dir/htdocs/dav">
    Dav On
    AuthType Basic
    AuthName "WebDAV"
    AuthBasicProvider file
    AuthUserFile "$dir/htpasswd"
    Require valid-user
</Directory>
CONF
    "$apache" -f "$dir/httpd.conf" -k start 2>"$dir/logs/start.txt" || { cat "$dir/logs/start.txt" >&2; return 1; }
    local _
    for _ in $(seq 1 50); do
        (echo > /dev/tcp/127.0.0.1/$port) 2>/dev/null && break
        sleep 0.2
    done
    (echo > /dev/tcp/127.0.0.1/$port) 2>/dev/null || { echo "WebDAV: apache2 did not start" >&2; cat "$dir/logs/error.log" >&2; return 1; }
    export WEBDAV_SERVER="http://127.0.0.1:$port" WEBDAV_BASE="/dav/" WEBDAV_USER="$user" WEBDAV_PASS="$pass"
    export WEBDAV_URL="$WEBDAV_SERVER$WEBDAV_BASE"
    # The code's calls to 127.0.0.1 go straight to the server, not to the stand-in proxy.
    case ",${no_proxy:-}," in *,127.0.0.1,*) ;; *) export no_proxy="${no_proxy:+$no_proxy,}127.0.0.1,localhost" NO_PROXY="${no_proxy:+$no_proxy,}127.0.0.1,localhost" ;; esac
    echo "WebDAV server: $WEBDAV_URL (user $WEBDAV_USER, log $dir/logs/error.log)" >&2
}
webdav_start
