#!/usr/bin/env bash
# Builds the editor, its stand-ins in stubs/ and the tests, then runs the tests under Xvfb.
# Mono keeps HKCU in $HOME/.mono/registry and holds a key in memory once a process has opened it,
# so the editor's tests and each test of an import by another process run in a process of their
# own, each with a new HOME.
set -u
cd "$(dirname "$0")/.."
dotnet build tests/Tests.vbproj || exit 1
runner="$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
fail=0
for filter in "-class Tests.EditorTests" \
              "-method Tests.FreshRegistryTests.FirstStartImportsDefaultConf" \
              "-method Tests.FreshRegistryTests.OpenImportsTheChosenFile"; do
  HOME="$(mktemp -d)" xvfb-run -a mono "$runner" tests/bin/Debug/net48/Tests.dll $filter -parallel none -noshadow || fail=1
done
exit $fail
