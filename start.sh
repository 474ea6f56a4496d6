#!/usr/bin/env bash
# Builds the program and starts it under Mono with its stand-ins (see README).
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
dotnet build "$here/src/Zendetra.vbproj" -nologo -v q
dotnet build "$here/stubs/WebServer/WebServer.vbproj" -nologo -v q
# Windows always has this sound-scheme key; frm_browsing and frm_fragman open it.
mkdir -p ~/.mono/registry/CurrentUser/appevents/schemes/apps/explorer/navigating/.current
export MONO_IOMAP=all LANG=tr_TR.UTF-8
# The desktop's opener and Windows Explorer: stand-ins that record what they were asked to open.
export PATH="$here/stubs/bin:$PATH" ZENDETRA_OPEN_LOG="${ZENDETRA_OPEN_LOG:-/tmp/zendetra-open.log}"
# The web sites, through the web stand-in on this machine, and the browser-engine stand-in.
port=${ZENDETRA_WEB_PORT:-8089}
mono "$here/stubs/WebServer/bin/Debug/net48/WebServer.exe" --port "$port" --surum "${ZENDETRA_NEWEST:-1}" > /tmp/zendetra-web.log 2>&1 &
server=$!
trap 'kill $server' EXIT
export http_proxy="http://127.0.0.1:$port" MONO_BROWSER_ENGINE=webkit
cd "$here/src/bin/Debug"
mono Zendetra.exe "$@"
