# Starts and stops the stand-in servers on 127.0.0.1 for test.sh and start.sh (sourced, not run).
# iniciar_servidores OUT: OUT/art holds the builds; logs go to OUT/logs.
# The projects of the servers it starts, from the project's root, for the scripts to build:
SERVIDORES="stubs/ServidorSql/ServidorSql.vbproj stubs/ServiciosWeb/ServiciosWeb.vbproj stubs/Correo/Correo.vbproj"
iniciar_servidores() {
  local out=$1
  mkdir -p "$out/logs"
  PIDS=()
  if [ -z "${DISPLAY:-}" ]; then
    # Xvfb picks a free display and writes its number to the file.
    Xvfb -displayfd 3 -screen 0 1280x1024x24 3>"$out/logs/display" >"$out/logs/xvfb.log" 2>&1 & PIDS+=($!)
    PANTALLA_PROPIA=1
    for _ in $(seq 50); do [ -s "$out/logs/display" ] && break; sleep 0.1; done
    export DISPLAY=:$(cat "$out/logs/display")
    # A window manager on that display, as a desktop has: with none, Mono never activates a window.
    openbox >"$out/logs/openbox.log" 2>&1 & PIDS+=($!)
  fi
  local sql=$(cd "$(dirname "${BASH_SOURCE[0]}")/ServidorSql" && pwd)
  mono "$out/art/bin/ServidorSql/debug/ServidorSql.exe" --puerto 1433 --semilla "$sql/semilla.txt" --esquema "$sql/esquema.txt" >"$out/logs/servidorsql.log" 2>&1 & PIDS+=($!)
  mono "$out/art/bin/ServiciosWeb/debug/ServiciosWeb.exe" 5080 "$(dirname "$sql")/ServiciosWeb/archivos" >"$out/logs/serviciosweb.log" 2>&1 & PIDS+=($!)
  iniciar_ftp "$out"
  mono "$out/art/bin/Correo/debug/Correo.exe" --puerto 2525 --carpeta "$out/correo" >"$out/logs/correo.log" 2>&1 & PIDS+=($!)
  sleep 2
}
# FTP server for the attachments (stubs/ftp/vsftpd.conf, 127.0.0.1:2121, active mode), run as root:
# local user adjuntos (password adjuntos, no shell) whose root is OUT/ftp, with the folder
# CLIENT/COMPANY of each company in the seed (mempresas), where the program stores the files.
iniciar_ftp() {
  local out=$1 dir=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
  id adjuntos >/dev/null 2>&1 || useradd -M -d "$out/ftp" -s /usr/sbin/nologin adjuntos
  echo adjuntos:adjuntos | chpasswd
  mkdir -p /var/run/vsftpd/empty "$out/ftp"
  awk -F' *[|] *' '$1 == "mempresas" { for (i = 2; i <= NF; i++) { split($i, c, "="); v[c[1]] = c[2] }
    print toupper(v["Cliente"]) "/" toupper(v["Empresa"]) }' "$dir/ServidorSql/semilla.txt" |
    while read -r e; do mkdir -p "$out/ftp/$e"; done
  chown -R adjuntos "$out/ftp"
  vsftpd "$dir/ftp/vsftpd.conf" -olocal_root="$out/ftp" -ovsftpd_log_file="$out/logs/vsftpd.log" >"$out/logs/ftp.log" 2>&1 & PIDS+=($!)
}
# Stops the servers and starts them again on the seed's data (and on a display of their own where they made one).
reiniciar_servidores() {
  detener_servidores; wait "${PIDS[@]}" 2>/dev/null
  [ -n "${PANTALLA_PROPIA:-}" ] && unset DISPLAY
  iniciar_servidores "$1"
}
detener_servidores() {
  [ ${#PIDS[@]} -gt 0 ] && kill "${PIDS[@]}" 2>/dev/null
  return 0
}
