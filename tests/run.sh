#!/usr/bin/env bash
# Builds the program, the reader's stand-in (stubs/) and the tests, then runs the tests under Mono and Xvfb.
# Arguments go to the xunit console runner (e.g. -method "*吸い出し*").
set -e
cd "$(dirname "$0")/.."
mkdir -p stubs/bin
gcc -shared -fPIC -O2 -o stubs/bin/libPIC32USB.so stubs/*.c
dotnet build tests/GB.Tests.vbproj -nologo -v q
export LD_LIBRARY_PATH="$PWD/stubs/bin${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}" MONO_IOMAP=all
runner=~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
# A HOME of its own keeps Mono's file-dialog settings apart from other runs.
HOME=$(mktemp -d) xvfb-run -a -s "-screen 0 1024x768x24" \
  mono "$runner" \
  tests/bin/Debug/net48/GB.Tests.dll -noappdomain -noshadow -parallel none -xml tests/bin/result.xml "$@"
