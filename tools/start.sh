#!/bin/bash
# Builds and starts the program (the menu S00F_Danhmuc) under Mono; under Xvfb when there is no display.
set -e
cd "$(dirname "$0")/.."
bash tools/setup.sh
dotnet build src/S00DanhMuc.vbproj -o out
export MONO_IOMAP=all
if [ -n "$DISPLAY" ]; then mono out/S00DanhMuc.exe; else xvfb-run -a -s "-screen 0 1280x1024x24" mono out/S00DanhMuc.exe; fi
