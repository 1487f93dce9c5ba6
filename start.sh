#!/usr/bin/env bash
# Starts the importer here, after the build: the content-service stand-in on loopback, the
# quoting-program stand-in's home (Site.ini, Images/, an open document) beside the exe, then the
# program under Mono. The stand-in service stops when the program ends.
set -euo pipefail
cd "$(dirname "$0")"
bin=003_qwQuoteImporter/src/bin/Debug/net48
port=${CONTENT_SERVER_PORT:-8765}
export QUOTING_HOST_HOME=${QUOTING_HOST_HOME:-$PWD/$bin/QuotingHost}
mkdir -p "$QUOTING_HOST_HOME/Images"
[ -f "$QUOTING_HOST_HOME/Site.ini" ] || printf '[System]\nVersion=5.1\nBuild=2\nUpdateKey=0\nDefaultTaxCode=Y\n' > "$QUOTING_HOST_HOME/Site.ini"
[ -f "$QUOTING_HOST_HOME/Document.txt" ] || : > "$QUOTING_HOST_HOME/Document.txt"
sed -i "s#<value>[^<]*Request.aspx</value>#<value>http://127.0.0.1:$port/live/Request.aspx</value>#" "$bin/qwQuoteImporter.exe.config"
mono stubs/ContentServer/bin/Debug/net48/ContentServer.exe "$port" stubs/ContentServer/Store < /dev/null &
server=$!
trap 'kill $server' EXIT
MONO_IOMAP=all mono "$bin/qwQuoteImporter.exe"
