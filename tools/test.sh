#!/usr/bin/env bash
# Installs what a clean Debian machine lacks, builds every project and runs the tests.
set -euo pipefail
cd "$(dirname "$0")/.."
source tools/env.sh
tools/install.sh
tools/services.sh
dotnet build Belroronet.slnx -nologo -v:q
xvfb-run -a dotnet test tests/Belroronet.Tests/Belroronet.Tests.vbproj --no-build -nologo
