#!/usr/bin/env bash
# Builds every part and runs all tests under Mono in Xvfb with a window manager.
set -euo pipefail
cd "$(dirname "$0")"
gcc -shared -fPIC -o stubs/win32/libwin32stub.so stubs/win32/win32.c -lX11
dotnet build SE_Tools.sln -nologo -v q
packages=$(dotnet nuget locals global-packages -l | sed 's/^[^:]*: *//')
export LANG=de_DE.UTF-8 MONO_IOMAP=all HOME=$(mktemp -d)
xvfb-run -a bash -c 'openbox >/dev/null 2>&1 & sleep 1; mono "$0" tests/bin/Debug/net48/Tests.dll -parallel none -noshadow' \
  "${packages%/}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
