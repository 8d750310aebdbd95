# Sourced by run.sh and tests/run.sh: builds the native stand-in and points Mono at the stand-ins.
stubs_dir="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
mkdir -p "$stubs_dir/bin"
gcc -shared -fPIC -o "$stubs_dir/bin/libuser32.so" "$stubs_dir/winapi.c"
export LD_LIBRARY_PATH="$stubs_dir/bin${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
export LD_PRELOAD="$stubs_dir/bin/libuser32.so"
export ALSA_CONFIG_PATH="$stubs_dir/asound.conf"
export MONO_IOMAP=all

# Starts Xvfb on a free display once it is ready, points DISPLAY at it and sets xvfb_pid.
# -noreset: Mono's Windows Forms connects, leaves and connects again, and a server that resets
# when its last client leaves refuses that second connection while it resets.
start_xvfb() {
    local display_file
    display_file="$(mktemp)"
    Xvfb -displayfd 3 -noreset -screen 0 1024x768x24 -nolisten tcp 3>"$display_file" 2>/dev/null &
    xvfb_pid=$!
    for _ in $(seq 100); do
        [ -s "$display_file" ] && break
        sleep 0.1
    done
    export DISPLAY=":$(cat "$display_file")"
    rm -f "$display_file"
}
