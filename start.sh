#!/usr/bin/env bash
# ./start.sh smf|thumbsheet|video2frames [args]: builds if needed and starts that program under Mono,
# inside xvfb-run when there is no DISPLAY, with the stand-in web services running.
set -u
cd "$(dirname "$0")"
. ./scripts/env.sh
which=${1:-}; shift || true
case "$which" in
    smf)          exe=006_SocialMediaFactory/src/bin/Debug/net48/SocialMediaFactory.exe ;;
    thumbsheet)   exe=017_TorriTra/src/bin/Debug/net48/ThumbSheetCreator.exe ;;
    video2frames) exe=021_Video2Frames/src/bin/Debug/net48/Video2Frames.exe ;;
    *) echo "usage: ./start.sh smf|thumbsheet|video2frames [args]"; exit 2 ;;
esac
install_prerequisites || exit 1
if [ ! -f "$exe" ]; then
    dotnet build SocialMediaFactory.sln -nologo -v q -clp:ErrorsOnly >&2 || exit 1
fi
[ -f "$exe" ] || { echo "$which has no start yet: $exe is not built" >&2; exit 1; }
start_standins >&2 || exit 1
if [ -n "${DISPLAY:-}" ]; then
    mono "$exe" "$@"
else
    xvfb-run -a -s "-screen 0 1280x1024x24" mono "$exe" "$@"
fi
