#!/bin/bash
# Builds the solution and runs every test under Mono and Xvfb; ends with "N passed, N failed".
set -o pipefail
OUT=$(mktemp)
cd "$(dirname "$0")/.."
dotnet build HagakiSeikyusho.slnx -nologo -v q || exit 1
export MONO_IOMAP=all
# User.xml and UserLogin.xml live under XDG_CONFIG_HOME in Mono: a temporary one keeps the
# user's own settings untouched.
export XDG_CONFIG_HOME=$(mktemp -d)
# Mono's file dialogs keep their last folder in ~/.mono: the tests get a home of their own.
TEST_HOME=$(mktemp -d)
trap 'rm -rf "$XDG_CONFIG_HOME" "$TEST_HOME" "$OUT"' EXIT
# The runner is copied beside the tests, so Application.StartupPath is the folder that holds
# HagakiSeikyusho.ini and HagakiDesign\ as it does for the program.
cp ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/* tests/bin/Debug/
HOME="$TEST_HOME" timeout 1200 xvfb-run -a mono tests/bin/Debug/xunit.console.exe tests/bin/Debug/Tests.dll -parallel none "$@" 2>&1 | tee "$OUT"
rc=$?
line=$(grep -E "Total: [0-9]+" "$OUT" | tail -1)
total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
failed=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
errors=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
skipped=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
[ -z "$total" ] && { echo "0 passed, 1 failed"; exit 1; }
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"
exit $rc
