#!/usr/bin/env bash
# Stand-in for a serial adapter with A71 modules on its line. Sets up the line, starts the
# modules, runs the command given ("$@") with the line in place, then stops what it started and
# exits with the command's status.
# - The cable: socat joins two pseudo-terminals; the program's end is linked as $A71_PORT
#   (/dev/ttyUSB0), where SerialPort.GetPortNames finds it, the modules' end as $A71_MODULE_END,
#   where bytes written reach the program as from a module.
# - The adapter's modem lines: modem_lines.c, preloaded into the command and the modules.
# - The modules: A71_Module.vb, slave IDs $A71_SLAVE_IDS (1 2).
set -u
here=$(cd "$(dirname "$0")" && pwd)
port=${A71_PORT:-/dev/ttyUSB0}
export A71_MODULE_END=$here/bin/module_end
mkdir -p "$here/bin"
gcc -shared -fPIC -O2 -o "$here/bin/modem_lines.so" "$here/modem_lines.c" -ldl || exit 1
dotnet build -nologo -v q "$here/A71_Module.vbproj" -o "$here/bin/module" >/dev/null || exit 1

socat pty,link="$port",raw,echo=0 pty,link="$A71_MODULE_END",raw,echo=0 &
socat_pid=$!
for _ in $(seq 50); do [ -e "$port" ] && [ -e "$A71_MODULE_END" ] && break; sleep 0.1; done
export LD_PRELOAD=$here/bin/modem_lines.so
mono "$here/bin/module/A71_Module.exe" "$A71_MODULE_END" ${A71_SLAVE_IDS:-1 2} &
module_pid=$!

"$@"
status=$?
kill "$module_pid" "$socat_pid" 2>/dev/null
wait "$module_pid" "$socat_pid" 2>/dev/null
exit $status
