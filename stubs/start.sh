#!/usr/bin/env bash
# Starts SAM here together with the stand-ins for the hosts this machine lacks (see README,
# "Stand-ins for missing hosts"): the web stand-in stubs/WebHost (BattleMetrics API and update
# server) on 127.0.0.1, the desktop shell and editor stand-ins of stubs/shell on PATH, Steam's registry
# value pointing at stubs/steam, the %LOCALAPPDATA%\temp folder, SAM's settings pointing at
# 127.0.0.1, and the game client stand-in (stubs/start-scum.sh) if it is there. Stops them when SAM ends.
# Usage: stubs/start.sh   (SAM_WEB_PORT, default 8470, is the web stand-in's port)
set -euo pipefail
root="$(cd "$(dirname "$0")/.." && pwd)"
stubs="$root/stubs"
port="${SAM_WEB_PORT:-8470}"
[ -f "$root/src/bin/Debug/net48/SAM.exe" ] || dotnet build -v q "$root/src/App.vbproj" >&2
[ -f "$stubs/WebHost/bin/Debug/net48/WebHost.exe" ] || dotnet build -v q "$stubs/WebHost/WebHost.vbproj" >&2
mono "$stubs/WebHost/bin/Debug/net48/WebHost.exe" "$port" "$stubs/WebHost/servers.json" "$stubs/update" &
pids=$!
trap 'kill $pids 2>/dev/null' EXIT
export PATH="$stubs/shell:$PATH"

# Steam: Mono keeps HKEY_CURRENT_USER in ~/.mono/registry, one values.xml per key.
key="$HOME/.mono/registry/CurrentUser/software/valve/steam"
mkdir -p "$key"
printf '<values>\n<value name="SteamPath" type="string">%s</value>\n</values>\n' "$stubs/steam" > "$key/values.xml"

# %LOCALAPPDATA% is ~/.local/share under Mono; the update check downloads into its temp folder.
mkdir -p "${XDG_DATA_HOME:-$HOME/.local/share}/temp"
mkdir -p "$HOME/Desktop"

# SAM's settings (JSON of My.Settings): the web hosts at 127.0.0.1.
cfg="$HOME/AppData/Local/SAM/SAM_UserConfig.config"
mkdir -p "${cfg%/*}"
[ -s "$cfg" ] || echo '{"BattleMetricsUrl":"","UpdateUrl":""}' > "$cfg"
for kv in "BattleMetricsUrl=http://127.0.0.1:$port/" "UpdateUrl=http://127.0.0.1:$port/SAM/"; do
    k="${kv%%=*}" v="${kv#*=}"
    if grep -q "\"$k\"" "$cfg"; then
        sed -i "s#\"$k\": *\"[^\"]*\"#\"$k\":\"$v\"#" "$cfg"
    else
        sed -i "0,/{/s##{\"$k\":\"$v\",#" "$cfg"
    fi
done

if [ -x "$stubs/start-scum.sh" ]; then
    "$stubs/start-scum.sh" &
    pids="$pids $!"
fi
MONO_IOMAP=all mono "$root/src/bin/Debug/net48/SAM.exe"
