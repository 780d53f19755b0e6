#!/bin/bash
# Builds everything and runs the tests; the last line reads "N passed, N failed".
set -e
cd "$(dirname "$0")"
dotnet build Oleificio.slnx -c Release -nologo -v q
. ./env.sh
cd tests/bin/Release/net48
prepara_cartella .
xrun mono Oleificio.Tests.exe "$@"
