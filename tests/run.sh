#!/bin/bash
# Builds both programs and the tests, then runs every test under Xvfb on a temporary Mono
# registry (MONO_REGISTRY_PATH for HKEY_LOCAL_MACHINE, HOME for HKEY_CURRENT_USER).
set -e
cd "$(dirname "$0")/.."
dotnet build tests/Tests.vbproj -nologo -v q -clp:ErrorsOnly
tmp=$(mktemp -d)
trap 'rm -rf "$tmp"' EXIT
mkdir -p "$tmp/home" "$tmp/registry"
HOME="$tmp/home" MONO_REGISTRY_PATH="$tmp/registry" MONO_IOMAP=all \

  xvfb-run -a -s "-screen 0 1280x1024x24" mono bin/xunit.console.exe bin/Tests.dll -noappdomain "$@"
