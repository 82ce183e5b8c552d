#!/usr/bin/env bash
# Installs what a clean Debian machine lacks (Mono, Xvfb, ffmpeg), builds every part with dotnet
# and runs every test under Mono and Xvfb, with HOME in a temporary folder.
set -euo pipefail
cd "$(dirname "$0")"
need=""
for package in mono-complete xvfb xauth ffmpeg; do
    dpkg -s "$package" >/dev/null 2>&1 || need="$need $package"
done
if [ -n "$need" ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi
dotnet build RalvaLia.slnx -nologo -v q -clp:ErrorsOnly
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net48"
home=$(mktemp -d)
log=$(mktemp)
for folder in tests/InteropTests/bin/Debug/net48 tests/RalvaLiaTests/bin/Debug/net48; do
    # The forms read Application.StartupPath (lang/), which is the runner's folder: it runs from beside them.
    cp -r "$runner"/. "$folder"/
done
status=0
# One X server for every test assembly.
HOME="$home" MONO_IOMAP=all timeout 1200 xvfb-run -a -s "-screen 0 1024x768x24" bash -c '
    status=0
    for tests in tests/InteropTests/bin/Debug/net48/InteropTests.dll tests/RalvaLiaTests/bin/Debug/net48/RalvaLia.Tests.dll; do
        (cd "$(dirname "$tests")" && mono xunit.console.exe "$(basename "$tests")" -parallel none -noshadow -verbose) || status=1
    done
    exit $status' 2>&1 | grep -v -e "\[FINISHED\]" | tee "$log" || status=1
awk '/Total: [0-9]+, Errors/ { gsub(",", ""); total += $3; errors += $5; failed += $7; skipped += $9 }
     END { printf "%d passed, %d failed, %d skipped\n", total - errors - failed - skipped, errors + failed, skipped }' "$log"
rm -rf "$home" "$log"
exit $status
