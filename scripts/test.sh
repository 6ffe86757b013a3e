#!/usr/bin/env bash
# Installs, builds and starts everything (scripts/start.sh), then builds and runs the tests against the site.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
bash "$root/scripts/start.sh"
dotnet build "$root/tests/Tests.vbproj" -nologo -v quiet -clp:"ErrorsOnly;NoSummary"
cd "$root"
MONO_IOMAP=all mono tests/bin/Debug/net48/Tests.exe
