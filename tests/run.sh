#!/usr/bin/env bash
# Builds every part into bin/ and the tests into tests/bin/, runs the tests under Mono and Xvfb,
# and prints as its last line "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build All.slnx -nologo -v:q || { echo "0 passed, 1 failed"; exit 1; }
runner=$(find "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48" -name xunit.console.exe | head -1)
export LANG=de_DE.UTF-8 MONO_IOMAP=all
run() { if [ -n "${DISPLAY:-}" ]; then "$@"; else xvfb-run -a -s "-screen 0 1280x1024x24" "$@"; fi; }
run mono "$runner" tests/bin/Tests.dll -noshadow -parallel none "$@" 2>&1 | grep -v -e 'Gtk-WARNING' -e 'fallback .C. locale' | tee /tmp/xunit.$$.log
summary=$(grep -E 'Total: [0-9]+' /tmp/xunit.$$.log | tail -1)
rm -f /tmp/xunit.$$.log
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$summary"); total=${total:-0}
errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$summary"); errors=${errors:-0}
failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$summary"); failed=${failed:-1}
skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$summary"); skipped=${skipped:-0}
[ -n "$summary" ] || failed=1
echo "$((total - errors - failed - skipped)) passed, $((errors + failed)) failed"
[ "$((errors + failed))" -eq 0 ]
