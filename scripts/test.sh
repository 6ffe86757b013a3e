#!/usr/bin/env bash
# Installs, builds and starts everything (scripts/start.sh) and Chromium, then builds and runs the tests against the site.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
bash "$root/scripts/start.sh"
if ! command -v chromedriver >/dev/null; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq chromium chromium-driver >/dev/null
fi
dotnet build "$root/tests/Tests.vbproj" -nologo -v quiet -clp:"ErrorsOnly;NoSummary"
cd "$root"
MONO_IOMAP=all mono tests/bin/Debug/net48/Tests.exe
