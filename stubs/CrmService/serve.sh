#!/bin/sh
# Stands in for the CRM's web server: builds the stand-in if needed, lays out its site under
# /tmp/crmservice-PORT and serves http://127.0.0.1:PORT/Service.asmx (PORT defaults to 8731)
# with a fresh database from Schema.sql. Prints a ready line; stop it with kill.
set -e
PORT=${1:-8731}
HERE=$(cd "$(dirname "$0")" && pwd)
EXE=$HERE/bin/Release/net48/CrmHost.exe
if [ ! -f "$EXE" ] || [ -n "$(find "$HERE" -maxdepth 1 -newer "$EXE" \( -name '*.vb' -o -name '*.vbproj' \))" ]; then
    dotnet build "$HERE/CrmService.vbproj" -c Release -nologo -v q >&2
fi
SITE=/tmp/crmservice-$PORT
rm -rf "$SITE"
mkdir -p "$SITE/bin" "$SITE/tmp"
cp "$EXE" "$SITE/bin/"
cp "$HERE/Service.asmx" "$HERE/Schema.sql" "$SITE/"
export TMPDIR="$SITE/tmp"
exec mono "$SITE/bin/CrmHost.exe" "$PORT"
