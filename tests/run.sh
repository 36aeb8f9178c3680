#!/usr/bin/env bash
# Builds everything, starts the CRM stand-in service, runs all the tests under Mono and Xvfb
# with settings kept in a fresh HOME, and stops the service again.
set -euo pipefail
cd "$(dirname "$0")/.."
port=${CRM_SERVICE_PORT:-8731}
export CRM_SERVICE_URL="http://127.0.0.1:$port/Service.asmx"
dotnet build SyreVik.sln
home=$(mktemp -d)
bash stubs/CrmService/serve.sh "$port" > "$home/service.log" 2>&1 &
service=$!
trap 'kill $service 2>/dev/null || true' EXIT
for i in $(seq 1 120); do
  curl -s -o /dev/null "$CRM_SERVICE_URL" && break
  sleep 1
done
xvfb-run -a dotnet test tests/SyreVik.Tests --no-build -e HOME="$home" -e CRM_SERVICE_URL="$CRM_SERVICE_URL" --blame-hang-timeout 120s
