# Sourced by run.sh and tests/run.sh: builds the native stand-in and points Mono at the stand-ins.
stubs_dir="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
mkdir -p "$stubs_dir/bin"
gcc -shared -fPIC -o "$stubs_dir/bin/libuser32.so" "$stubs_dir/winapi.c"
export LD_LIBRARY_PATH="$stubs_dir/bin${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
export LD_PRELOAD="$stubs_dir/bin/libuser32.so"
export ALSA_CONFIG_PATH="$stubs_dir/asound.conf"
export MONO_IOMAP=all
