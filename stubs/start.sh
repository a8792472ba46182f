#!/bin/bash
# Starts every stand-in the program needs: the update server
# (update-server/start.sh, host names -> 127.0.0.1, port 80), the config tool's
# registry key (config-tool/create-key.sh) and the PDF printer (printer/start.sh).
# Each part is safe to run again.
set -euo pipefail
HERE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
bash "$HERE/update-server/start.sh"
bash "$HERE/config-tool/create-key.sh"
bash "$HERE/printer/start.sh"
