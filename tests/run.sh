#!/usr/bin/env bash
# Builds the editor, its stand-ins in stubs/ and the tests, then runs the tests under Xvfb with a
# new HOME, where Mono keeps HKCU ($HOME/.mono/registry).
set -u
cd "$(dirname "$0")/.."
dotnet build tests/Tests.vbproj || exit 1
runner="$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
HOME="$(mktemp -d)" xvfb-run -a mono "$runner" tests/bin/Debug/net48/Tests.dll -parallel none -noshadow
