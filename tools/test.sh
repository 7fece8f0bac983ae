#!/usr/bin/env bash
# Installs what a clean Debian machine lacks, builds every project and runs the tests.
set -euo pipefail
cd "$(dirname "$0")/.."
source tools/env.sh
tools/install.sh
tools/services.sh
dotnet build Belroronet.slnx -nologo -v:q
# Each test class is a program run of its own: the program keeps its state (the user, the licence's
# free documents of a run without a key) in shared members for the whole run. They share one X
# server: with a server of its own per class, a class on a busy one-processor machine now and then
# found no display, its server starting while the last class's was still going away.
xvfb-run -a bash -c 'failed=0
for class in $(sed -n "s/^Public Class \([A-Za-z]*Tests\)\b.*/\1/p" tests/Belroronet.Tests/*.vb); do
  dotnet test tests/Belroronet.Tests/Belroronet.Tests.vbproj --no-build -nologo \
    --filter "FullyQualifiedName~Belroronet.Tests.$class." || failed=1
done
exit $failed'
