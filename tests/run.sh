#!/usr/bin/env bash
# Builds the solution and runs the xunit tests under Mono and Xvfb, with a fresh HOME (Mono's registry and
# Documents live there). Prints "N passed, N failed" and fails on any failed test.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build SmartPlugs.sln -nologo -v q -clp:ErrorsOnly
RUNNER="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
TEST_HOME="$(mktemp -d)"
OUT="$(mktemp)"
set +e
(cd tests/bin/Debug/net48 && HOME="$TEST_HOME" MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" \
    mono "$RUNNER" Tests.dll -noshadow -noappdomain -parallel none) 2>&1 | tee "$OUT"
set -e
python3 - "$OUT" <<'PY'
import re, sys
m = re.search(r"Total: (\d+), Errors: (\d+), Failed: (\d+), Skipped: (\d+)", open(sys.argv[1], encoding="utf-8", errors="replace").read())
if not m:
    print("0 passed, 1 failed"); sys.exit(1)
total, errors, failed, skipped = map(int, m.groups())
print(f"{total - errors - failed - skipped} passed, {failed + errors} failed, {skipped} skipped")
sys.exit(1 if failed + errors or total == 0 else 0)
PY
