#!/usr/bin/env bash
# Starts the program from its build folder under Mono (build it first with ./test.sh).
set -euo pipefail
cd "$(dirname "$0")/src/bin/Debug"
export MONO_IOMAP=all
run=(mono BP763.exe "$@")
if [ -z "${DISPLAY:-}" ]; then run=(xvfb-run -a -s "-screen 0 1280x1024x24" "${run[@]}"); fi
exec "${run[@]}"
