#!/bin/bash
# Builds the card stand-in libraries (stubs/cards), the library stand-ins, both programs and the tests.
set -e
cd "$(dirname "$0")"
make -s -C stubs/cards -f cards.mk
dotnet build All.slnx -nologo -v q -clp:ErrorsOnly
