#!/usr/bin/env bash
# Builds every project from a clean checkout and runs every test project under Mono.
# Needs an X display (DISPLAY) for the Windows Forms tests. Exits non-zero on any failure.
set -euo pipefail
cd "$(dirname "$0")"

projects=(
  WindowsApplication1/src/WindowsApplication1.vbproj
  WindowsApplication1/tests/WindowsApplication1.Tests.vbproj
  stubs/FeedServer/FeedServer.vbproj
  WMPLib/src/Interop.WMPLib.csproj
  WMPLib/tests/Interop.WMPLib.Tests.csproj
  WMPLib/example/Example.csproj
)
tests=(
  WindowsApplication1/tests/bin/Debug/net48/WindowsApplication1.Tests.dll
  WMPLib/tests/bin/Debug/net48/Interop.WMPLib.Tests.dll
)
for p in "${projects[@]}"; do
  dotnet build "$p" -nologo -v q
done

runner=~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
results=$(mktemp -d)
# The program keeps its tags under Documents, which is $HOME under Mono: the tests get their own.
status=0
HOME="$results" MONO_IOMAP=all mono "$runner" "${tests[@]}" -noshadow -parallel none -xml "$results/results.xml" || status=$?
count() { grep '<assembly ' "$results/results.xml" | grep -o "$1=\"[0-9]*\"" | grep -o '[0-9]*' | awk '{ s += $1 } END { print s + 0 }'; }
echo "$(count passed) passed, $(count failed) failed"
exit $status
