#!/usr/bin/env bash
# Stand-in for the MiniGeiger counter on its USB serial line. It makes the FIFO named by
# EASYRAY_SERIAL (default /tmp/minigeiger), which the program's SerialPort stand-in reads, and
# writes what the counter sends:
#   minigeiger.sh live [CPM ...]   a reading "CPM: n;" + CR about once a second, cycling the values
#   minigeiger.sh dump [CPM ...]   one datalogger dump: a header with the record count as <N>,
#                                  the records "CPMLG: n;", then EOF
dev=${EASYRAY_SERIAL:-/tmp/minigeiger}
[ -p "$dev" ] || { rm -f "$dev"; mkfifo "$dev"; }
trap '' PIPE
mode=${1:-live}
shift
values=("$@")
[ ${#values[@]} -gt 0 ] || values=(42)
if [ "$mode" = dump ]; then
  {
    printf 'MiniGeiger datalogger <%d>\r\n' ${#values[@]}
    for v in "${values[@]}"; do printf 'CPMLG: %s;\r\n' "$v"; done
    printf 'EOF\r\n'
  } > "$dev"
  exit 0
fi
while true; do
  # Opening the FIFO waits until the program opens the port; a closed port ends the writes.
  exec 3> "$dev"
  i=0
  while printf 'CPM: %s;\r' "${values[i % ${#values[@]}]}" >&3 2>/dev/null; do
    i=$((i + 1))
    sleep 1
  done
  exec 3>&-
done
