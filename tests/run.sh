#!/usr/bin/env bash
# Installs what a new Debian machine lacks, builds ValneLin with its tests and runs them
# under Xvfb with Mono. The last line is "N passed, N failed".
set -eu
cd "$(dirname "$0")/.."
export DEBIAN_FRONTEND=noninteractive
apt-get update -qq >/dev/null
apt-get install -y -qq mono-complete libgdiplus xvfb xauth fonts-ipafont-gothic fonts-dseg ffmpeg xdotool >/dev/null
dotnet build tests/ValneLin.Tests.vbproj -c Release -nologo -v q
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
export MONO_IOMAP=all
# Settings and registry keys go to a fresh home, not the user's own.
export HOME=$(mktemp -d)
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :97 -screen 0 1280x1024x24 >/dev/null 2>&1 &
  xvfb=$!
  trap 'kill $xvfb' EXIT
  export DISPLAY=:97
  sleep 2
fi
# The result is read from the runner's summary: Mono may still fail in a finalizer at exit.
# A run that ends with no summary (Mono itself crashed) is run once more.
for try in 1 2; do
  timeout 1200 mono "$runner" tests/bin/Release/ValneLin.Tests.dll -parallel none -noshadow -noappdomain | tee "$HOME/xunit.log" || true
  grep -q 'Total: ' "$HOME/xunit.log" && break
done
total=$(grep -o 'Total: [0-9]*' "$HOME/xunit.log" | tail -1 | grep -o '[0-9]*' || true)
failed=$(grep -o 'Failed: [0-9]*' "$HOME/xunit.log" | tail -1 | grep -o '[0-9]*' || true)
errors=$(grep -o 'Errors: [0-9]*' "$HOME/xunit.log" | tail -1 | grep -o '[0-9]*' || true)
failed=$(( ${failed:-0} + ${errors:-0} ))
echo "$(( ${total:-0} - failed )) passed, $failed failed"
[ "${total:-0}" -gt 0 ] && [ "$failed" -eq 0 ]
