#!/usr/bin/env bash
# Starts Monitor: MariaDB up with the schema, a build, then Monitor.exe under mono from its output
# folder (it reads ini.xml and its pictures from the working directory) on the display at hand.
set -euo pipefail
cd "$(dirname "$0")/.."
bash tools/setup.sh
dotnet build src/Monitor.vbproj -nologo -v q
cd src/bin/Debug
MONO_IOMAP=all exec mono Monitor.exe
