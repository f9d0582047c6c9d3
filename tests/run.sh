#!/bin/bash
# Builds both programs and the tests, then runs every test under Xvfb on a temporary Mono
# registry (MONO_REGISTRY_PATH for HKEY_LOCAL_MACHINE, HOME for HKEY_CURRENT_USER).
set -e
cd "$(dirname "$0")/.."
dotnet build tests/Tests.vbproj -nologo -v q -clp:ErrorsOnly
tmp=$(mktemp -d)
trap 'rm -rf "$tmp"' EXIT
mkdir -p "$tmp/home" "$tmp/registry"
set +e
HOME="$tmp/home" MONO_REGISTRY_PATH="$tmp/registry" MONO_IOMAP=all \
  xvfb-run -a -s "-screen 0 1280x1024x24" mono bin/xunit.console.exe bin/Tests.dll -noappdomain -xml "$tmp/results.xml" "$@"
set -e
# Mono may fail while it closes its X connection after the last test, so the results decide.
totals=$(grep -o '<assembly [^>]*>' "$tmp/results.xml" 2>/dev/null || true)
count() { echo "$totals" | grep -o " $1=\"[0-9]*\"" | grep -o '[0-9]*' || echo 0; }
passed=$(count passed); failed=$(count failed); errors=$(count errors)
echo "$passed passed, $failed failed"
[ -n "$totals" ] && [ "$failed" = 0 ] && [ "$errors" = 0 ] && [ "$passed" -gt 0 ]
