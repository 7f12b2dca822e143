#!/bin/sh
# Stands in for the DTR/RTS line control of a real serial port: writes a copy of Mono's
# /etc/mono/config in which MonoPosixHelper's set_signal is a libc call that ignores its
# arguments (sched_yield), so Mono's SerialPort opens a pseudo-terminal.
# The other serial entry points stay mapped to themselves in libMonoPosixHelper.so.
# Use: monoconfig.sh <outfile>; then run with MONO_CONFIG=<outfile>.
set -e
out="$1"
[ -n "$out" ] || { echo "use: $0 <outfile>" >&2; exit 2; }
src="${MONO_SYSCONFIG:-/etc/mono/config}"
helper=""
for d in /usr/lib /usr/lib/*-linux-gnu /usr/local/lib /usr/lib/mono; do
    [ -f "$d/libMonoPosixHelper.so" ] && { helper="$d/libMonoPosixHelper.so"; break; }
done
[ -n "$helper" ] || { echo "libMonoPosixHelper.so not found" >&2; exit 1; }
libc=$(ldconfig -p 2>/dev/null | awk '/libc\.so\.6 /{print $NF; exit}')
[ -n "$libc" ] || libc=libc.so.6

entries="    <dllentry dll=\"$libc\" name=\"set_signal\" target=\"sched_yield\"/>"
for f in open_serial close_serial read_serial write_serial poll_serial discard_buffer \
         get_bytes_in_buffer is_baud_rate_legal set_attributes get_signals breakprop setup_baud_rate; do
    entries="$entries
    <dllentry dll=\"$helper\" name=\"$f\" target=\"$f\"/>"
done

# The MonoPosixHelper line becomes a dllmap element holding the entries.
awk -v e="$entries" '
    /<dllmap dll="MonoPosixHelper"/ && !done {
        sub(/ *\/>[ \t]*$/, ">"); print; print e; print "\t</dllmap>"; done = 1; next }
    { print }
    END { if (!done) exit 1 }' "$src" > "$out"
