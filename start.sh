#!/usr/bin/env bash
# Starts one program under Mono (Xvfb where there is no display) with the stand-in servers it needs.
# ./start.sh constructor | actualizador
set -uo pipefail
cd "$(dirname "$0")"
top=$PWD
out=${SALIDA:-$top/out}
case "${1:-constructor}" in
  constructor) proj=001_Constructor/src/Constructor.vbproj; exe=Constructor ;;
  actualizador) proj=002_ActualizadorAPP/src/ActualizadorAPP.vbproj; exe=ActualizadorAPP ;;
  *) echo "usage: $0 constructor|actualizador"; exit 2 ;;
esac
. "$top/stubs/servidores.sh"
for p in "$proj" $SERVIDORES; do
  dotnet build "$p" -v q -nologo --artifacts-path "$out/art" || exit 1
done
trap detener_servidores EXIT
iniciar_servidores "$out"
export MONO_IOMAP=all LANG=es_CL.UTF-8 FONTCONFIG_FILE="$top/stubs/fuentes/fonts.conf"
cd "$out/art/bin/$exe/debug" && mono "$exe.exe"
