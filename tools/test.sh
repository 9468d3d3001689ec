#!/bin/bash
# Builds src/, stubs/ and tests/ and runs the tests under Mono and Xvfb against a freshly loaded MariaDB.
set -e
cd "$(dirname "$0")/.."
bash tools/setup.sh
export MONO_IOMAP=all
timeout 3600 xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test tests/tests.vbproj "$@"
