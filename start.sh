#!/usr/bin/env bash
# Starts the program from its build folder under Mono (build it first with ./test.sh).
set -euo pipefail
cd "$(dirname "$0")/src/bin/Debug"
export MONO_IOMAP=all
# The PDF viewer stand-in, registered where the brochure icon looks for a viewer.
MONO_REGISTRY_PATH=$(../../../stubs/PodgladPdf/rejestruj.sh .)
export MONO_REGISTRY_PATH
run=(mono BP763.exe "$@")
if [ -z "${DISPLAY:-}" ]; then run=(xvfb-run -a -s "-screen 0 1280x1024x24" "${run[@]}"); fi
exec "${run[@]}"
