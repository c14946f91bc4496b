#!/bin/bash
# Builds the card stand-in libraries (stubs/cards), the library stand-ins, both programs and the tests.
set -e
cd "$(dirname "$0")"
mkdir -p stubs/cards/build
for f in stubs/cards/*.mk; do [ -e "$f" ] && make -s -C stubs/cards -f "$(basename "$f")"; done
dotnet build All.slnx -nologo -v q -clp:ErrorsOnly
