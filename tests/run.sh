#!/usr/bin/env bash
# Builds both programs, the stand-ins and the tests, then runs the tests with Mono under Xvfb
# (a display of its own unless DISPLAY is set). Ends with a line 'N passed, N failed' and exits
# non-zero when the build or a test fails.
set -uo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
# Print goes to the PDF printer; Mono's file dialogs open in the Desktop folder (a message box
# that no test answers when it is missing).
bash .ci/printer.sh || exit 1
mkdir -p "$HOME/Desktop"
for p in tests/*Tests/*.vbproj; do
  dotnet build "$p" -nologo -v q -clp:ErrorsOnly || exit 1
done
if [ -z "${DISPLAY:-}" ]; then
  # Xvfb picks a free display and writes its number into the file.
  dfile=$(mktemp)
  Xvfb -displayfd 5 -screen 0 1600x1000x24 5>"$dfile" 2>/dev/null &
  xvfb=$!; trap 'kill $xvfb; rm -f "$dfile"' EXIT
  for i in $(seq 100); do [ -s "$dfile" ] && break; sleep 0.1; done
  export DISPLAY=":$(cat "$dfile")"
fi
runner="$(dotnet nuget locals global-packages -l | sed 's/^[^:]*: *//')/xunit.runner.console/2.9.3/tools/net48"
passed=0; failed=0
for d in tests/*Tests; do
  t=$(basename "$d"); b="$d/bin/Debug/net48"
  # The runner gets a name of its own: a Wscnt started with a mode ends other processes of its name.
  cp "$runner"/* "$b/"; cp "$b/xunit.console.exe" "$b/run-$t.exe"; cp "$b/xunit.console.exe.config" "$b/run-$t.exe.config"
  out=$(cd "$b" && timeout 1800 mono "run-$t.exe" "$t.dll" -parallel none -noshadow 2>&1)
  printf '%s\n' "$out"
  line=$(grep -E "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+" <<<"$out" | tail -1)
  if [ -z "$line" ]; then failed=$((failed + 1)); continue; fi
  read -r n e f s < <(sed -E 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/\1 \2 \3 \4/' <<<"$line")
  passed=$((passed + n - f - s)); failed=$((failed + f + e))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
