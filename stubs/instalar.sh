#!/usr/bin/env bash
# Compila las herramientas de la sucursal (stand-ins) y las deja donde Validar_CarpetaTrf las
# busca: $1 es la carpeta "programfiles". Copia ahí también SelviRo.exe de la carpeta de trabajo
# $2, donde Form1_Load lee su versión, y crea la carpeta Pos del punto de venta en la raíz de $2
# (Mid(CurDir(), 1, 2) & "\Pos").
set -eo pipefail
cd "$(dirname "$0")"
destino="$1/Cumbre/Comunicación Remota/TrfCnr/Transf"
mkdir -p "$destino" "$1/Utilerias Sierra/Utilerias de Base de Datos SQL" "${2:0:2}/Pos"
for t in SNC_Export SUMPOS32 notepad wget; do
    dotnet build $t/$t.vbproj -nologo -v q -clp:ErrorsOnly >/dev/null
done
cp SNC_Export/bin/Debug/net48/SNC_Export.exe SUMPOS32/bin/Debug/net48/SUMPOS32.exe notepad/bin/Debug/net48/notepad.exe SNC_Export/POSB_CSV "$destino/"
cp wget/bin/Debug/net48/wget.exe "$1/Utilerias Sierra/Utilerias de Base de Datos SQL/"
cp "$2/SelviRo.exe" "$1/Cumbre/Comunicación Remota/SelviRo.Exe"
