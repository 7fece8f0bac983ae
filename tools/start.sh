#!/usr/bin/env bash
# Builds and starts the program under Mono, with the services it needs.
set -euo pipefail
cd "$(dirname "$0")/.."
source tools/env.sh
tools/install.sh
tools/services.sh
dotnet build 002_Belroronet/src/Belroronet.vbproj -nologo -v:q
cd 002_Belroronet/src/bin/Debug/net48
if [ -n "${DISPLAY:-}" ]; then exec mono Belroronet.exe "$@"; else exec xvfb-run -a mono Belroronet.exe "$@"; fi
