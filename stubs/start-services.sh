#!/usr/bin/env bash
# Starts the stand-in SOAP services (stubs/FennoTor.Support.Services.Web, built beforehand by `dotnet build`)
# in the background under mono on 127.0.0.1, on the port that the program's App.config names.
# Usage: stubs/start-services.sh [report folder]   (default: $TMPDIR/fennotor-error-reports)
# It writes the service's pid to $TMPDIR/fennotor-services.pid; stop it with: kill "$(cat /tmp/fennotor-services.pid)"
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
config="$here/../FennoTor.WebLogAnalyzer.UI.Forms/App.config"
exe="$here/FennoTor.Support.Services.Web/bin/${CONFIGURATION:-Debug}/FennoTor.Support.Services.Web.exe"
reports="${1:-${TMPDIR:-/tmp}/fennotor-error-reports}"
pidfile="${TMPDIR:-/tmp}/fennotor-services.pid"
log="${TMPDIR:-/tmp}/fennotor-services.log"

port="$(grep -o 'http://127\.0\.0\.1:[0-9]*/[^<]*SupportManager\.asmx' "$config" | head -n1 | sed -E 's#http://127\.0\.0\.1:([0-9]+)/.*#\1#')"
[ -n "$port" ] || { echo "No 127.0.0.1 SupportManager address in $config" >&2; exit 1; }
[ -f "$exe" ] || { echo "$exe is not built (run dotnet build first)" >&2; exit 1; }

mkdir -p "$reports"
nohup mono "$exe" "$port" "$reports" >"$log" 2>&1 &
echo $! >"$pidfile"
echo "Stand-in services on http://127.0.0.1:$port/ (pid $(cat "$pidfile"), reports in $reports, log $log)"
