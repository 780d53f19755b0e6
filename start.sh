#!/bin/bash
# Builds (when needed) and starts the program from the exe's folder.
set -e
cd "$(dirname "$0")"
[ -f src/bin/Release/net48/Oleificio.exe ] || dotnet build Oleificio.slnx -c Release -nologo -v q
. ./env.sh
cd src/bin/Release/net48
prepara_cartella .
xrun mono Oleificio.exe "$@"
