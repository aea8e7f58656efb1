#!/usr/bin/env bash
# Starts the program under Mono with the reader's stand-in (stubs/bin/libPIC32USB.so); builds nothing.
# The cartridge is the file named by GB_CART. Without a display it runs under Xvfb.
cd "$(dirname "$0")"
export LD_LIBRARY_PATH="$PWD/stubs/bin${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}" MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then exec mono src/bin/Debug/net48/GB.exe; fi
exec xvfb-run -a -s "-screen 0 1024x768x24" mono src/bin/Debug/net48/GB.exe
