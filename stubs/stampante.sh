#!/usr/bin/env bash
# Stand-in for a printer: Mono's print preview (EasyLP's configuration report) needs an installed
# printer, which it asks CUPS for. Starts cupsd when it is not running and adds a queue that is
# never printed to (raw, ipp to a closed local port), as the default printer.
# Needs Debian's cups-daemon and cups-client.
set -e
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 50); do lpstat -r 2>/dev/null | grep -qx "scheduler is running" && break; sleep 0.1; done
lpstat -p Anteprima >/dev/null 2>&1 || lpadmin -p Anteprima -E -v ipp://127.0.0.1:9/ipp/print
lpadmin -d Anteprima
