#!/usr/bin/env bash
# Builds and runs EvsaVex under Mono.
#   ./evsavex.sh start   builds and opens the browser (on $DISPLAY, else under Xvfb)
#   ./evsavex.sh test    builds and runs all tests under Xvfb
set -euo pipefail
cd "$(dirname "$0")"
# Form1_Load reads the processor's identifier from the registry; Mono keeps it in this file.
key=/etc/mono/registry/LocalMachine/hardware/description/system/centralprocessor/0
mkdir -p "$key"
echo "<values><value name=\"Identifier\" type=\"string\">$(uname -m)</value></values>" > "$key/values.xml"
case "${1:-}" in
  test)
    xvfb-run -a dotnet test EvsaVex.slnx ;;
  start)
    dotnet build EvsaVex/src/EvsaVex.vbproj
    exe=EvsaVex/src/bin/Debug/net48/EvsaVex.exe
    if [ -n "${DISPLAY:-}" ]; then mono "$exe"; else xvfb-run -a mono "$exe"; fi ;;
  *)
    echo "usage: $0 start|test" >&2; exit 2 ;;
esac
