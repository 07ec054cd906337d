#!/usr/bin/env bash
# Compila el programa, los stand-ins y las pruebas; arranca el stand-in de SQL Server con el
# esquema de BDCnr (y otra copia, BDVer, para la prueba de versión) y corre las pruebas bajo Mono
# en Xvfb.
set -eo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
if ! command -v mono >/dev/null || ! command -v Xvfb >/dev/null; then
    apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb
fi
dotnet build stubs/SqlServer/SqlServer.vbproj -nologo -v q -clp:ErrorsOnly
dotnet build tests/SelviRo.Tests.vbproj -nologo -v q -clp:ErrorsOnly
datos=$(mktemp -d)
export programfiles="$datos/ProgramFiles"
bash stubs/instalar.sh "$programfiles" "$PWD/tests/bin/Debug/net48"
mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe 1433 "$datos" BDCnr=src/BDCnr.sql BDVer=src/BDCnr.sql & SPID=$!
Xvfb :97 -screen 0 1280x1024x24 >/dev/null 2>&1 & XPID=$!
trap 'kill $XPID $SPID 2>/dev/null; rm -rf "$datos"' EXIT
sleep 2
export DISPLAY=:97
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
cd tests/bin/Debug/net48
set +e
mono "$runner" SelviRo.Tests.dll -parallel none -noappdomain | tee xunit.out
rc=${PIPESTATUS[0]}
set -e
tot=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' xunit.out | tail -1 | tr -dc '0-9,' )
IFS=, read -r t e f s <<< "$tot"
echo "$(( ${t:-0} - ${e:-0} - ${f:-0} - ${s:-0} )) passed, $(( ${e:-0} + ${f:-0} )) failed"
exit $rc
