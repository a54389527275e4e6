#!/bin/sh
# Builds the launcher if needed, seeds the registry with the stand-ins of stubs/ and starts the launcher
# on $DISPLAY. The browser stand-in appends each URL it is given to $BROWSER_LOG (browser.log here).
set -e
cd "$(dirname "$0")"
dotnet build src -nologo -v q
export MONO_REGISTRY_PATH="${MONO_REGISTRY_PATH:-$PWD/.registry}" MONO_IOMAP=all
export BROWSER_LOG="${BROWSER_LOG:-$PWD/browser.log}"
sh stubs/seed-registry.sh
exec mono src/bin/Debug/net48/IYHer.exe
