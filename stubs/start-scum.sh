#!/usr/bin/env bash
# Starts the game client stand-in (stubs/ScumClient) as a process named SCUM, for SAM to find:
# a hard link of the mono binary named SCUM runs it. Builds it first if needed.
# Usage: stubs/start-scum.sh [data folder]   (default: stubs/ScumClient/data)
# SCUM_DIR (default /tmp/scum-client) holds bin/SCUM and the chat log chat.log.
set -euo pipefail
cd "$(dirname "$0")/ScumClient"
dir="${SCUM_DIR:-/tmp/scum-client}"
data="$(realpath "${1:-data}")"
[ -f bin/Debug/net48/ScumClient.exe ] || dotnet build -v q ScumClient.vbproj >&2
mkdir -p "$dir/bin"
[ -e "$dir/bin/SCUM" ] || ln "$(readlink -f "$(command -v mono)")" "$dir/bin/SCUM"
exec "$dir/bin/SCUM" bin/Debug/net48/ScumClient.exe "$data" "$dir/chat.log"
