# Starts and stops the stand-in servers on 127.0.0.1 for test.sh and start.sh (sourced, not run).
# iniciar_servidores OUT: OUT/art holds the builds; logs go to OUT/logs.
iniciar_servidores() {
  local out=$1
  mkdir -p "$out/logs"
  PIDS=()
  if [ -z "${DISPLAY:-}" ]; then
    Xvfb :99 -screen 0 1280x1024x24 >"$out/logs/xvfb.log" 2>&1 & PIDS+=($!)
    export DISPLAY=:99
  fi
  local sql=$(cd "$(dirname "${BASH_SOURCE[0]}")/ServidorSql" && pwd)
  mono "$out/art/bin/ServidorSql/debug/ServidorSql.exe" --puerto 1433 --semilla "$sql/semilla.txt" --esquema "$sql/esquema.txt" >"$out/logs/servidorsql.log" 2>&1 & PIDS+=($!)
  mono "$out/art/bin/ServiciosWeb/debug/ServiciosWeb.exe" >"$out/logs/serviciosweb.log" 2>&1 & PIDS+=($!)
  sleep 2
}
detener_servidores() {
  [ ${#PIDS[@]} -gt 0 ] && kill "${PIDS[@]}" 2>/dev/null
  return 0
}
