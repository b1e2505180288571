#!/usr/bin/env bash
# Builds the program, starts the stand-ins (stubs/stand-ins.sh) and runs the program on $DISPLAY.
# Arguments are handed to the program (e.g. a patient number to search at start).
set -e
cd "$(dirname "$0")"
dotnet build -nologo -v q src/ORCAPatientCopy.vbproj
bash stubs/stand-ins.sh
cd src/bin/Debug/net48
MONO_IOMAP=all http_proxy=http://127.0.0.1:8000 no_proxy=127.0.0.1,localhost exec mono ORCAPatientCopy.exe "$@"
