#!/usr/bin/env bash
# Builds both programs and runs all their tests (the README's test command; .ci/run calls it).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet test 001_AutoUpdateJALTAZO/tests/AutoUpdateJALTAZO.Tests.vbproj
dotnet test 002_VALLERIA/tests/VALLERIA.Tests.vbproj
