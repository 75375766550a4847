#!/usr/bin/env bash
# Builds the site and the tests, starts the stack on its own ports with a fresh database, runs the
# VB xunit tests under Mono against it, stops everything it started, and exits non-zero when a
# test fails.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
export WEB_PORT=${TEST_WEB_PORT:-8090} FCGI_PORT=${TEST_FCGI_PORT:-9010} DB_PORT=${TEST_DB_PORT:-5443}
bash "$root/scripts/stack.sh" build
dotnet build "$root/tests/Tests.vbproj" -nologo -v q
trap 'bash "$root/scripts/stack.sh" down test' EXIT
FRESH=1 bash "$root/scripts/stack.sh" up test
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
# -noappdomain: unloading the tests' AppDomain can leave Mono's timer thread spinning after the run.
# The tests' requests have no time limit of their own (tests/Support/Screen.vb); a run that hangs is
# stopped after 10 minutes and fails.
IPCN_WEB_PORT=$WEB_PORT CAS_DB_PORT=$DB_PORT \
  timeout 600 mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" "$root/tests/bin/Tests.dll" -parallel none -noappdomain "$@"
