#!/usr/bin/env bash
# Builds and starts the report web service stand-in, then the program; the service stops with it.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build stubs/ReportsService/ReportsService.vbproj -nologo -v q
dotnet build src/Reports.vbproj -nologo -v q
source stubs/ReportsService/service.sh
MONO_IOMAP=all mono src/bin/Debug/net48/Reports.exe
