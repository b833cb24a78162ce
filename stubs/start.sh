#!/usr/bin/env bash
# README command 2 (run from the repo root): builds the program and the stand-ins of stubs/Camera,
# stubs/Serial and stubs/Launcher, joins the program's COM1 to the camera stand-in in the program's
# working directory, runs the program through the launcher, and ends the stand-ins when it exits.
set -euo pipefail
root=$PWD
lib=$root/stubs/Serial/bin
for p in 001_Forms1/src/Forms1.vbproj stubs/Launcher/Launcher.csproj stubs/Camera/Camera.csproj; do
    dotnet build -nologo -v q -clp:ErrorsOnly "$p"
done
mkdir -p "$lib"
gcc -shared -fPIC -o "$lib/libmodemlines.so" stubs/Serial/modemlines.c -ldl
gcc -shared -fPIC -o "$lib/libkernel32.so" stubs/Serial/kernel32.c

cd 001_Forms1/src/bin/Debug/net48
rm -f COM1 CAM1
socat pty,raw,echo=0,link=COM1 pty,raw,echo=0,link=CAM1 &
line=$!
trap 'kill $line 2>/dev/null' EXIT
for i in $(seq 50); do [ -e COM1 ] && [ -e CAM1 ] && break; sleep 0.1; done
mono "$root/stubs/Camera/bin/Debug/net48/Camera.exe" CAM1 &
trap "kill $! $line 2>/dev/null" EXIT
LD_PRELOAD=$lib/libmodemlines.so LD_LIBRARY_PATH=$lib MONO_IOMAP=all \
    mono "$root/stubs/Launcher/bin/Debug/net48/Launcher.exe" Forms1.exe
