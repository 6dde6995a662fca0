#!/bin/sh
# Opens one PDS screen the way the clinic program does, with the sample data:
#   ./start.sh popup ID
#   ./start.sh msg encJumin doctorCode birth saup type
#   ./start.sh druglist
# Starts MariaDB with the schema and stubs/sample.sql, and the PDS agent replacement (its
# requests go to /tmp/pds-agent.log), then runs the example under Mono on $DISPLAY.
set -e
cd "$(dirname "$0")"
db/setup.sh
mysql pds < stubs/sample.sql
dotnet build sydeZo.sln -nologo -v q
if ! pgrep -f PdsAgent.exe >/dev/null; then
  mono stubs/PdsAgent/bin/Debug/net48/PdsAgent.exe >/tmp/pds-agent.log 2>&1 &
  sleep 1
fi
cd example/bin/Debug/net48
exec mono example.exe "$@"
