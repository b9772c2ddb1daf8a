#!/usr/bin/env bash
# Builds everything and runs the tests (forms open on a virtual display; each run makes its own
# fresh database from src/Database).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
log=$(mktemp)
set +e
xvfb-run -a dotnet test tests/AdmissionTuyenSinh.Tests --logger "console;verbosity=normal" 2>&1 | tee "$log"
rc=${PIPESTATUS[0]}
set -e
passed=$(grep -oP '^\s*Passed:\s*\K[0-9]+' "$log" | tail -1 || true)
failed=$(grep -oP '^\s*Failed:\s*\K[0-9]+' "$log" | tail -1 || true)
echo "${passed:-0} passed, ${failed:-0} failed"
exit $rc
