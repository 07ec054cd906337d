#!/usr/bin/env bash
# Instala las herramientas de la sucursal (stand-ins) en ~/.selviro/ProgramFiles, arranca el
# stand-in de SQL Server (datos en ~/.selviro/sql) y SelviRo bajo Mono en la pantalla $DISPLAY (en un Xvfb propio si no hay).
set -eo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
if ! command -v mono >/dev/null || ! command -v Xvfb >/dev/null; then
    apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb
fi
dotnet build stubs/SqlServer/SqlServer.vbproj -nologo -v q -clp:ErrorsOnly
dotnet build src/SelviRo.vbproj -nologo -v q -clp:ErrorsOnly
export programfiles="$HOME/.selviro/ProgramFiles"
bash stubs/instalar.sh "$programfiles" "$PWD/src/bin/Debug/net48"
mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe 1433 "$HOME/.selviro/sql" BDCnr=src/BDCnr.sql & SPID=$!
trap 'kill $SPID 2>/dev/null' EXIT
if [ -z "$DISPLAY" ]; then
    Xvfb :98 -screen 0 1280x1024x24 >/dev/null 2>&1 & XPID=$!
    trap 'kill $SPID $XPID 2>/dev/null' EXIT
    export DISPLAY=:98; sleep 1
fi
cd src/bin/Debug/net48
mono SelviRo.exe
