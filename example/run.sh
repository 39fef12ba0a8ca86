#!/usr/bin/env bash
# Builds the example and the PosBeService stand-in, starts the stand-in in the background on
# 127.0.0.1 (port $1, default 8731) with a new SQLite file, runs the example against it, then
# stops the stand-in.   Usage: bash example/run.sh [port]
set -euo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1
address="http://127.0.0.1:${1:-8731}/PosBeService"
dotnet build example/Example.vbproj -c Release -nologo -v q -clp:ErrorsOnly >/dev/null
dotnet build stubs/PosBeServiceHost/PosBeServiceHost.vbproj -c Release -nologo -v q -clp:ErrorsOnly >/dev/null
data=$(mktemp -d)
mono stubs/PosBeServiceHost/bin/Release/net48/PosBeServiceHost.exe "$address" "$data/PosBeService.s3db" >"$data/host.log" 2>&1 &
host=$!
trap 'rc=$?; kill "$host" 2>/dev/null; wait "$host" 2>/dev/null || true; rm -rf "$data"; exit $rc' EXIT
for _ in $(seq 1 30); do
  grep -q listening "$data/host.log" && break
  kill -0 "$host" 2>/dev/null || { cat "$data/host.log"; exit 1; }
  sleep 1
done
cat "$data/host.log"
mono example/bin/Release/net48/Example.exe "$address"
