#!/usr/bin/env bash
# Stand-in for the sign printer (a device that can't be had here): starts CUPS on this machine and makes the
# default queue "Panneaux", which keeps every job it is sent (PreserveJobFiles: /var/spool/cups/d*) and prints
# nothing. Mono lists CUPS queues in PrinterSettings.InstalledPrinters.
set -euo pipefail
conf=/etc/cups/cupsd.conf
grep -q '^PreserveJobFiles Yes' $conf || echo 'PreserveJobFiles Yes' >> $conf
grep -q '^MaxJobs 0' $conf || echo 'MaxJobs 0' >> $conf
pkill -x cupsd || true
sleep 0.5
cupsd
until lpstat -r 2>/dev/null | grep -q "is running"; do sleep 0.2; done
lpadmin -p Panneaux -E -v file:///dev/null -m raw 2>/dev/null || lpadmin -p Panneaux -E -v file:///dev/null
lpadmin -d Panneaux
cupsenable Panneaux && cupsaccept Panneaux
echo "printer queue Panneaux ready"
