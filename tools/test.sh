#!/usr/bin/env bash
# Installs what a clean Debian machine lacks, builds every project and runs the tests.
set -euo pipefail
cd "$(dirname "$0")/.."
source tools/env.sh
tools/install.sh
tools/services.sh
dotnet build Belroronet.slnx -nologo -v:q
# Each test class is a program run of its own: the program keeps its state (the user, the licence's
# free documents of a run without a key) in shared members for the whole run.
failed=0
for class in $(sed -n 's/^Public Class \([A-Za-z]*Tests\)\b.*/\1/p' tests/Belroronet.Tests/*.vb); do
  xvfb-run -a dotnet test tests/Belroronet.Tests/Belroronet.Tests.vbproj --no-build -nologo \
    --filter "FullyQualifiedName~Belroronet.Tests.$class." || failed=1
done
exit $failed
