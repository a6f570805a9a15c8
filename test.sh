#!/usr/bin/env bash
# Builds both programs, the stand-ins and the tests, starts the stand-in servers on 127.0.0.1
# (and Xvfb where there is no display), runs the tests under Mono and prints 'N passed, N failed'.
set -uo pipefail
cd "$(dirname "$0")"
top=$PWD
out=${SALIDA:-$top/out}
rm -rf "$out/tests" && mkdir -p "$out/tests"

. "$top/stubs/servidores.sh"
for p in tests/*/*.vbproj $SERVIDORES; do
  dotnet build "$p" -v q -nologo --artifacts-path "$out/art" || { echo "build failed: $p"; echo "0 passed, 1 failed"; exit 1; }
done

(exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && { echo "port 1433 is already in use"; echo "0 passed, 1 failed"; exit 1; }
trap detener_servidores EXIT
iniciar_servidores "$out"

# The settings the tests save (user.config) are kept under out/tests, cleared above, not in the home folder.
export XDG_DATA_HOME="$out/tests" MONO_IOMAP=all LANG=es_CL.UTF-8 CARPETA_CORREO="$out/correo" FONTCONFIG_FILE="$top/stubs/fuentes/fonts.conf"
export CARPETA_DTE="$out/art/bin/ServiciosWeb/debug/datos"
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
# Mono's file dialogs open where its own settings (HOME/.mono/mwf_config) last left them, else on the Desktop: the tests
# get a home of their own under out/tests, cleared above, with a Desktop, so no earlier run decides where they open.
export HOME="$out/tests/home" && mkdir -p "$HOME/Desktop"
# A nursery of 64 MB: fewer collections during a test, so fewer fonts and graphics finalized while a form draws (the
# native crashes below came in 3 of 50 runs with Mono's default nursery, in none of 40 with this one).
export MONO_GC_PARAMS=nursery-size=64m
status=0
for d in "$out"/art/bin/*.Tests/debug/*.Tests.dll; do
  n=$(basename "$d" .dll)
  # Constructor.Tests runs in the runner's own domain: Mono could hang unloading its test domain after the last test
  # (a timer thread aborted while sorting). ActualizadorAPP.Tests keeps its domain, which reads its App.config.
  dominio=; [ "$n" = Constructor.Tests ] && dominio=-noappdomain
  # Mono can crash in native code (a corrupted heap, seen in libgdiplus and in the runtime, in a few runs out of many)
  # and then hang in its own crash report: the runner is killed past its time, and a run that ends without its results
  # is run once more on servers started again, as the tests expect the seed's data.
  for intento in 1 2; do
    timeout -k 10 900 mono "$runner" "$d" -noshadow $dominio -parallel none -xml "$out/tests/$n.xml" && break
    [ -s "$out/tests/$n.xml" ] || [ $intento = 2 ] && { status=1; break; }
    echo "$n ended without its results: run again"; reiniciar_servidores "$out"
  done
done
passed=0; failed=0
for x in "$out"/tests/*.xml; do
  p=$(grep -o 'passed="[0-9]*"' "$x" | head -1 | tr -dc 0-9); f=$(grep -o 'failed="[0-9]*"' "$x" | head -1 | tr -dc 0-9)
  e=$(grep -o 'errors="[0-9]*"' "$x" | head -1 | tr -dc 0-9)
  passed=$((passed + ${p:-0})); failed=$((failed + ${f:-0} + ${e:-0}))
done
[ "$failed" -gt 0 ] && status=1
[ "$passed" -eq 0 ] && status=1
echo "$passed passed, $failed failed"
exit $status
