#!/bin/bash
# Starts RALRINIA under Mono on the X display in DISPLAY (start Xvfb first where there is none).
# It does what the installer does on Windows: the database files and CodiceIDP.txt in the user's
# Documents folder (under Mono: $HOME), then the serial setting that lets SerialPort open the
# stand-ins' pseudo-terminals. Ports named COMn open the link COMn in the working directory.
set -e
root=$(cd "$(dirname "$0")" && pwd)
sh "$root/stubs/OleDb/mkdb.sh" "$HOME/TorvaDor/RALRINIA-4G/Database"
sh "$root/stubs/OleDb/mkdb.sh" "$HOME/TorvaDor/RALRINIA-4G/DBUsed"
mkdir -p "$HOME/TorvaDor/RALRINIA-IOT/Database" "$HOME/TorvaDor/RALRINIA-4G/Firmware"
cp -n "$root/src/Files/Database/CodiceIDP.txt" "$HOME/TorvaDor/RALRINIA-IOT/Database/" || true
bash "$root/stubs/serial/monoconfig.sh" /tmp/ralrinia-mono.config
export MONO_CONFIG=/tmp/ralrinia-mono.config MONO_IOMAP=all
export PNP_DEVICES=${PNP_DEVICES:-/tmp/ralrinia-pnp.txt}
touch "$PNP_DEVICES"
exec mono "$root/src/bin/Debug/net48/RALRINIA.exe" "$@"
