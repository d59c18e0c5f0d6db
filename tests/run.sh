#!/usr/bin/env bash
# Builds every part into bin/ and the tests into tests/bin/, runs the tests under Mono and Xvfb,
# and prints as its last line "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build All.slnx -nologo -v:q || { echo "0 passed, 1 failed"; exit 1; }
# The runner runs from tests/bin, in its own application domain, so that the parts find their
# folder (My.Application.Info.DirectoryPath) there as they find it beside their exe.
cp "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/* tests/bin/
export LANG=de_DE.UTF-8 MONO_IOMAP=all
# The parts keep settings in the user's registry (~/.mono) and data folders: the tests get their own.
testhome=$(mktemp -d)
run() { if [ -n "${DISPLAY:-}" ]; then "$@"; else xvfb-run -a -s "-screen 0 1280x1024x24" "$@"; fi; }
HOME="$testhome" run mono tests/bin/xunit.console.exe tests/bin/Tests.dll -appdomains denied -parallel none "$@" 2>&1 | grep -v -e 'Gtk-WARNING' -e 'fallback .C. locale' | tee /tmp/xunit.$$.log
rc=${PIPESTATUS[0]}
summary=$(grep -E 'Total: [0-9]+' /tmp/xunit.$$.log | tail -1)
rm -rf /tmp/xunit.$$.log "$testhome"
total=$(sed -nE 's/.*Total: ([0-9]+).*/\1/p' <<<"$summary"); total=${total:-0}
errors=$(sed -nE 's/.*Errors: ([0-9]+).*/\1/p' <<<"$summary"); errors=${errors:-0}
failed=$(sed -nE 's/.*Failed: ([0-9]+).*/\1/p' <<<"$summary"); failed=${failed:-0}
skipped=$(sed -nE 's/.*Skipped: ([0-9]+).*/\1/p' <<<"$summary"); skipped=${skipped:-0}
passed=$((total - errors - failed - skipped)); bad=$((errors + failed))
# A runner that crashed or hung, even after its summary, counts as one failure.
{ [ -n "$summary" ] && [ "$rc" -eq 0 ]; } || [ "$bad" -gt 0 ] || bad=1
echo "$passed passed, $bad failed"
[ "$bad" -eq 0 ]
