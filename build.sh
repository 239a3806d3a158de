#!/usr/bin/env bash
# Builds every part of the solution and runs the tests under Mono (inside Xvfb when there is no display).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build PeldaLix.slnx -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
tests=()
for d in tests/*/; do n=$(basename "$d"); [ -f "$d/bin/Debug/net48/$n.dll" ] && tests+=("$d/bin/Debug/net48/$n.dll"); done
export MONO_IOMAP=all
run=(mono "$runner" "${tests[@]}" -noshadow -appdomains denied)
if [ -n "${DISPLAY:-}" ]; then "${run[@]}"; else xvfb-run -a "${run[@]}"; fi
