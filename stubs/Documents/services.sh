#!/usr/bin/env bash
# Stand-ins for the agency's document server and printer, from what Debian serves:
#   - nginx (nginx-light, its WebDAV module) with this folder's nginx.conf: PUT/MKCOL on
#     127.0.0.1:18089, serving the document folders /tmp/selralio/eDocs and /tmp/selralio_test/eDocs;
#   - CUPS (cups, cups-client) with the cups-pdf printer (printer-driver-cups-pdf) as queue "PDF", which
#     writes each job as a PDF file into the printing user's ~/PDF.
#   services.sh start   start each one unless it already runs; create the folders and the queue
#   services.sh stop    stop what this script started
set -euo pipefail

HERE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
RUN="${TMPDIR:-/tmp}/selralio-documents"
DAV_PORT=18089
PRINTER=PDF

listening() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

running() { # pid file name, process name: whether the process this script started still runs
    local file="$RUN/$1.pid"
    [ -f "$file" ] && kill -0 "$(cat "$file")" 2>/dev/null && tr '\0' ' ' <"/proc/$(cat "$file")/cmdline" | grep -q "$2"
}

wait_for() { # what, command...
    local what=$1; shift
    for _ in $(seq 1 300); do "$@" && return 0; sleep 0.1; done
    echo "services.sh: $what did not start (see $RUN)" >&2
    return 1
}

start_nginx() {
    mkdir -p /tmp/selralio/eDocs /tmp/selralio_test/eDocs
    { running nginx nginx || listening "$DAV_PORT"; } && return 0
    mkdir -p "$RUN/nginx"
    local user=""
    [ "$(id -u)" = 0 ] && user="user root;"
    "$(command -v nginx || echo /usr/sbin/nginx)" -c "$HERE/nginx.conf" -p "$RUN/nginx/" -e "$RUN/nginx/error.log" \
        -g "pid $RUN/nginx/nginx.pid; $user" >/dev/null 2>&1 &
    echo $! >"$RUN/nginx.pid"
    wait_for "nginx (WebDAV)" listening "$DAV_PORT"
}

cups_up() { lpstat -r 2>/dev/null | grep -q "is running"; }

start_cups() {
    if ! cups_up; then
        mkdir -p /run/cups
        "$(command -v cupsd || echo /usr/sbin/cupsd)" -f >"$RUN/cupsd.log" 2>&1 &
        echo $! >"$RUN/cupsd.pid"
        wait_for CUPS cups_up
    fi
    lpstat -p "$PRINTER" >/dev/null 2>&1 ||
        lpadmin -p "$PRINTER" -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_noopt.ppd 2>/dev/null
    # The machine's default printer too when it has none (the program's print-screen prints there).
    lpstat -d 2>/dev/null | grep -q "destination:" || lpadmin -d "$PRINTER"
}

stop_pid() { # pid file name, process name
    local file="$RUN/$1.pid" pid
    if running "$1" "$2"; then
        pid=$(cat "$file")
        kill "$pid"
        for _ in $(seq 1 300); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
    fi
    rm -f "$file"
}

case "${1:-}" in
    start)
        mkdir -p "$RUN"
        start_nginx
        start_cups
        echo "WebDAV on http://127.0.0.1:$DAV_PORT/selralio/eDocs/, printer $PRINTER (cups-pdf)"
        ;;
    stop)
        stop_pid nginx nginx
        stop_pid cupsd cupsd
        ;;
    *)
        echo "usage: $0 start | stop" >&2
        exit 2
        ;;
esac
