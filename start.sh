#!/usr/bin/env bash
# Starts RalvaLia under Mono (building it first when needed), under Xvfb when there is no display.
set -eu
cd "$(dirname "$0")"
[ -f RalvaLia/bin/Debug/net48/RalvaLia.exe ] || dotnet build RalvaLia.slnx -nologo -v q -clp:ErrorsOnly
cd RalvaLia/bin/Debug/net48
# Mono's application data folder; without it the settings have nowhere to go.
config="${XDG_CONFIG_HOME:-$HOME/.config}"
mkdir -p "$config/RalvaLia"
# With no converter stored, the start searches Program Files for one; Mono has no such folder, so
# the search would walk the whole file system. Debian's ffmpeg is stored as the converter instead.
ini="$config/RalvaLia/Settings.ini"
if ! grep -qs '^\[\[-2117265776\]\]' "$ini" && command -v ffmpeg >/dev/null; then
    printf '[[-2117265776]]\r\n[-2117265766]=%s\r\n' "$(command -v ffmpeg)" >> "$ini"
fi
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then
    exec mono RalvaLia.exe
else
    exec xvfb-run -a -s "-screen 0 1024x768x24" mono RalvaLia.exe
fi
