#!/bin/bash
# PlotManager: ./run.sh test | ./run.sh start [arguments]
set -e
ROOT="$(cd "$(dirname "$0")" && pwd)"
MODE="$1"; shift || true
case "$MODE" in test|start) ;; *) echo "usage: ./run.sh test | ./run.sh start [arguments]"; exit 2;; esac

# Debian packages the program and its tests need (../shared/NOTES.md)
NEED=""
for p in mono-devel libmono-system-windows-forms4.0-cil libgdiplus xvfb xauth cups cups-bsd; do
    dpkg -s "$p" >/dev/null 2>&1 || NEED="$NEED $p"
done
if [ -n "$NEED" ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y $NEED
fi

# The printer stand-in: CUPS queue Plotter, the default, printing to /dev/null
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
    cupsd
    for i in $(seq 1 20); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.5; done
fi
if ! lpstat -p Plotter >/dev/null 2>&1; then
    lpadmin -p Plotter -E -v file:///dev/null
    lpoptions -d Plotter >/dev/null
fi

if [ "$MODE" = test ]; then
    dotnet build "$ROOT/tests/PlotManager.Tests.vbproj" -nologo -v q
else
    dotnet build "$ROOT/src/norvoRia.vbproj" -nologo -v q
fi
# The viewer stand-in's "installation": Form1 reads the version of \scviewer.ocx
cp "$ROOT/stubs/bin/Debug/net48/Stubs.dll" /scviewer.ocx

export MONO_IOMAP=all
export PATH="$ROOT/stubs:$PATH"
if [ -z "$DISPLAY" ]; then XRUN="xvfb-run -a"; else XRUN=""; fi

if [ "$MODE" = start ]; then
    exec $XRUN mono "$ROOT/src/bin/Debug/net48/PlotManager.exe" "$@"
fi

# Tests: the main run, then the command-line jobs, each in a run of its own with its own command line
TESTS="$ROOT/tests/bin/Debug/net48/PlotManager.Tests.exe"
CL="/tmp/pm-cmdline-$$"; rm -rf "$CL"  # lower case: the converter lowercases its whole line
WIN="$(echo "$CL" | tr / '\\')"
PASSED=0; FAILED=0
run() {
    local out
    out="$(PM_TESTCLASS="$1" $XRUN mono "$TESTS" "${@:2}" 2>&1)" || true
    echo "$out" | grep -v -E '^[0-9]+ passed, [0-9]+ failed$' || true
    local line
    line="$(echo "$out" | grep -E '^[0-9]+ passed, [0-9]+ failed$' | tail -1)"
    if [ -z "$line" ]; then
        echo "${1:-main run}: no result"; FAILED=$((FAILED + 1)); return
    fi
    echo "${1:-main run}: $line"
    PASSED=$((PASSED + ${line%% passed*})); FAILED=$((FAILED + $(echo "$line" | sed -E 's/.*, ([0-9]+) failed/\1/')))
}
run ""
run CommandLineConverterTests "$WIN\\a.plt" '/e(png,bmp)' /f /n
run CommandLineErrorTests "$WIN\\b.plt" '/e(png,xyz)' /n
run CommandLineErrorTests "$WIN\\b.plt" '/e(png' /n
run CommandLineErrorTests "$WIN\\b.plt" '/e(png)' '/s(0)'
run CommandLineErrorTests "$WIN\\b.plt" '/e(png)' '/r(300)'
run CommandLineErrorTests "$WIN\\b.plt" '/e(png)' '/b(16)'
run CommandLineErrorTests "$WIN\\b.plt" '/e(png)' '/d(100)'
run CommandLinePlotFileTests "$WIN\\c.plt"
rm -rf "$CL"
echo "$PASSED passed, $FAILED failed"
[ "$FAILED" -eq 0 ]
