#!/bin/sh
# Stand-in for the process controllers and the server that commands them, a device side that
# is not rebuilt. It publishes, retained, each "topic value" line of the data file to the
# broker, then prints each command the client publishes, one "topic payload" line each.
# Usage: stubs/controllers.sh [data file] [broker host]
data=${1:-$(dirname "$0")/controllers.txt}
host=${2:-127.0.0.1}
while read -r topic value; do
    case "$topic" in ''|'#'*) continue ;; esac
    mosquitto_pub -h "$host" -r -t "$topic" -m "$value" || exit 1
done < "$data"
exec mosquitto_sub -h "$host" -v -R -t 'F4T/+/Res' -t 'F4T/+/Start' -t 'F4T/+/Stop' -t 'F4T/+/Pause' \
    -t 'F4T/+/Resume' -t 'F4T/+/PAct' -t 'F4T/+/CMode1' -t 'F4T/+/CMode2' -t 'F4T/+/CMode3' -t 'F4T/+/CMode4'
