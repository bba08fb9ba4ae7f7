#!/bin/sh
# Display pole stand-in: a pseudo-terminal pair made with socat (Debian package "socat").
# The program's end is the link given as the port name in Display Pole Settings (default
# /tmp/displaypole); whatever the program writes to it (AutoVoucherNo.ShowDisplayPoleText through
# System.IO.Ports.SerialPort) is appended to the log (default /tmp/displaypole.log), so a test can
# read what the customer would see. Baud rate, parity and stop bits are accepted as set.
# Usage: stubs/DisplayPole/displaypole.sh [port-link] [logfile] &   (stop it with kill)
PORT="${1:-/tmp/displaypole}"
LOG="${2:-/tmp/displaypole.log}"
command -v socat >/dev/null || { echo "socat missing: apt-get install -y socat" >&2; exit 1; }
exec socat -u "pty,raw,echo=0,link=$PORT" "open:$LOG,creat,append"
