#!/usr/bin/env bash
# Builds the program and the stand-ins, starts the stand-in mail server and runs the program
# under Mono: ./run.sh [-mailbox | -mailto ADDRESS]
set -euo pipefail
root="$(cd "$(dirname "$0")" && pwd)"
dotnet build "$root/src/DorneNia.vbproj" -nologo -v quiet
source "$root/stubs/env.sh"

# HKEY_LOCAL_MACHINE (and HKEY_CLASSES_ROOT) live in Mono's machine store; one that this user
# cannot write is replaced by a store of the user's own.
if [ -z "${MONO_REGISTRY_PATH:-}" ] && [ ! -w /etc/mono/registry ]; then
    export MONO_REGISTRY_PATH="$HOME/.mono/machine-registry"
fi
# Register the stand-in browser as Windows registers an installed browser.
browser_key="${MONO_REGISTRY_PATH:-/etc/mono/registry}/LocalMachine/software/clients/startmenuinternet/dornenia-browser"
mkdir -p "$browser_key/shell/open/command"
printf '<values>\n<value name="" type="string">Stand-in browser</value>\n</values>\n' > "$browser_key/values.xml"
printf '<values>\n<value name="" type="string">%s</value>\n</values>\n' "$root/stubs/browser" > "$browser_key/shell/open/command/values.xml"

port="${MAIL_SERVER_PORT:-18080}"
python3 "$root/stubs/mail-server.py" "$port" "${MAILBOX_FILE:-$root/stubs/mailbox.json}" "${CURRENT_VERSION:-1.1.0.0}" &
server_pid=$!
trap 'kill $server_pid' EXIT
export http_proxy="http://127.0.0.1:$port"

cd "$root/src/bin/Debug/net48"
if [ -z "${DISPLAY:-}" ]; then
    start_xvfb
    trayer --edge bottom --align right --widthtype pixel --width 100 --heighttype pixel --height 24 &
    tray_pid=$!
    trap 'kill $server_pid $tray_pid $xvfb_pid' EXIT
fi
mono DorneNia.exe "$@"
