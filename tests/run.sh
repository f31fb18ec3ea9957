#!/usr/bin/env bash
# Builds everything into game/ and runs all tests under Mono. Starts Xvfb and the server stand-in
# when they are not already running, and stops what it started.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
cd "$root"
dotnet build Tyrannt.sln -nologo -v q
export MONO_IOMAP=all
started=()
if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:99
  Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 & started+=($!)
fi
if ! (exec 3<>/dev/tcp/127.0.0.1/8733) 2>/dev/null; then
  (cd game/server && exec mono TyranntServer.exe) >/dev/null 2>&1 & started+=($!)
fi
trap '[ ${#started[@]} -eq 0 ] || kill "${started[@]}" 2>/dev/null || true' EXIT
for i in $(seq 60); do (exec 3<>/dev/tcp/127.0.0.1/8733) 2>/dev/null && break; sleep 1; done
cd tests/TyranntTests/bin
status=0
mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe TyranntTests.dll -noshadow | tee "$root/game/test.log" || status=$?
summary=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*' "$root/game/test.log" | tail -1)
total=$(echo "$summary" | sed 's/Total: \([0-9]*\).*/\1/'); failed=$(echo "$summary" | sed 's/.*Failed: \([0-9]*\)/\1/')
[ -n "$summary" ] && echo "$((total - failed)) passed, $failed failed"
exit $status
