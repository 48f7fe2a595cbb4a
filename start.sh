cd /work/main
export WEBDAV_DIR=/work/main/stubs/.work/h32/webdav
. stubs/WebDav/start.sh
export STANDIN_SRC=stubs/.work/h32/ws STANDIN_PORT=18632
. stubs/WebServices/start.sh
cat > /tmp/h32/env.txt <<EOT
export WEBDAV_SERVER=$WEBDAV_SERVER WEBDAV_BASE=$WEBDAV_BASE WEBDAV_USER=$WEBDAV_USER WEBDAV_PASS=$WEBDAV_PASS WEBDAV_URL=$WEBDAV_URL
export http_proxy=$http_proxy https_proxy=$https_proxy HTTP_PROXY=$http_proxy HTTPS_PROXY=$https_proxy no_proxy=$no_proxy NO_PROXY=$no_proxy
export STANDIN_PID=$STANDIN_PID STANDIN_DATA=$STANDIN_DATA
EOT
