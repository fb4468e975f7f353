#!/usr/bin/env bash
# Builds and runs all tests against the started program (see start.sh).
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
"$root/start.sh"
dotnet test "$root/tests/CrossMatch.Tests/CrossMatch.Tests.vbproj" -nologo
