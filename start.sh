#!/usr/bin/env bash
# Builds and starts Milazo RenteRa under Mono. Arguments go to the program (e.g. -DEBUG).
# Without a display it runs inside xvfb-run.
set -u
cd "$(dirname "$0")"
dotnet build src/MilazoRenteRa.vbproj -nologo -v q >/dev/null || exit 1
export MONO_IOMAP=all PATH="$PWD/stubs:$PATH"
if [ -n "${DISPLAY:-}" ]; then
  exec mono src/bin/Debug/net48/MilazoRenteRa.exe "$@"
fi
exec xvfb-run -a mono src/bin/Debug/net48/MilazoRenteRa.exe "$@"
