#!/usr/bin/env bash
# Builds SAM and runs its tests under Mono on a virtual display.
set -euo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test tests/SAM.Tests/SAM.Tests.vbproj "$@"
