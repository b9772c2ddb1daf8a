#!/usr/bin/env bash
# Starts the program: PostgreSQL up, the database made from src/Database when missing, then the
# program under Mono on the user's display.
set -euo pipefail
cd "$(dirname "$0")"
bash src/Database/create-db.sh admission
dotnet build src/AdmissionTuyenSinh.vbproj -v q -nologo
export MONO_IOMAP=all
exec mono src/bin/Debug/net48/AdmissionTuyenSinh.exe "$@"
