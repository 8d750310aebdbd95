#!/usr/bin/env bash
# Builds the program, the tests and the stand-ins, and runs the tests under Mono and Xvfb with a
# HOME and a machine registry of their own.
set -euo pipefail
root="$(cd "$(dirname "$0")/.." && pwd)"
dotnet build "$root/tests/DorneNia.Tests.vbproj" -nologo -v quiet
out="$root/tests/bin/Debug/net48"
cp "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/"* "$out/"
source "$root/stubs/env.sh"

scratch="$(mktemp -d)"
start_xvfb
trap 'kill $xvfb_pid; rm -rf "$scratch"' EXIT
export HOME="$scratch" MONO_REGISTRY_PATH="$scratch/machine-registry"
unset http_proxy HTTP_PROXY
cd "$out"
status=0
mono xunit.console.exe DorneNia.Tests.dll -noshadow "$@" 2>&1 \
    | tee "$scratch/output.txt" || status=$?
# The runner's totals as one plain closing line.
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$scratch/output.txt" \
    | awk '{ print $1 - $2 - $3 - $4 " passed, " $2 + $3 " failed, " $4 " skipped" }'
exit "$status"
