#!/bin/bash
# Builds everything and runs the tests; the last line reads "N passed, N failed".
set -e
cd "$(dirname "$0")"
dotnet build Oleificio.slnx -c Release -nologo -v q
. ./env.sh
# Mono's file dialog reopens the last folder it saw; a folder of images there can stall it.
rm -f ~/.mono/mwf_config
cd tests/bin/Release/net48
prepara_cartella .
xrun mono Oleificio.Tests.exe "$@"
