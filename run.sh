#!/usr/bin/env bash
# Builds UnitACC and starts it under Mono, with the stand-ins from stubs/ beside the exe.
# As root, where CUPS is installed, it also starts cupsd and adds its PDF printer for 印刷.
set -e
cd "$(dirname "$0")"
dotnet build src/UnitACC.vbproj -nologo -v q
if command -v cupsd >/dev/null && [ "$(id -u)" = 0 ]; then
  pgrep -x cupsd >/dev/null || cupsd
  for i in 1 2 3 4 5; do lpstat -r >/dev/null 2>&1 && break; sleep 1; done
  if ! lpstat -v PDF >/dev/null 2>&1; then
    lpadmin -p PDF -E -v cups-pdf:/ -m "$(lpinfo -m | awk '/CUPS-PDF/ {print $1; exit}')"
    lpadmin -d PDF
  fi
fi
cd src/bin/Debug/net48
exec mono UnitACC.exe "$@"
