#!/usr/bin/env bash
# Installs what a new machine lacks, builds every part into out/app/ and runs every test assembly under Mono.
# Prints one closing line "N passed, N failed"; exits non-zero when the build or a test fails.
set -u
cd "$(dirname "$0")"
root=$(pwd)

need=()
command -v mono >/dev/null || need+=(mono-complete)
command -v xvfb-run >/dev/null || need+=(xvfb xauth)
command -v gcc >/dev/null || need+=(gcc)
if [ ${#need[@]} -gt 0 ]; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null || { echo "apt-get install ${need[*]} failed"; exit 1; }
fi

make -s -C stubs/native || { echo "0 passed, 1 failed"; echo "native stand-ins failed to build"; exit 1; }
dotnet build Galnelia.sln -nologo -v q -clp:ErrorsOnly || { echo "0 passed, 1 failed"; echo "build failed"; exit 1; }

# The service manager stand-in stands where GerenciarServico looks for installutil (the Windows folder is "" under
# Mono), and its sc script is found on PATH.
install -D out/app/ServiceManager.exe /Microsoft.NET/Framework/v4.0.30319/installutil.exe
export PATH="$root/out/app:$PATH"
export MONO_IOMAP=all
# One X server for all test assemblies (WinForms needs a display); Xvfb picks a free display number itself.
dfile=$(mktemp)
# -noreset: by default the server resets when its last client leaves, and a test assembly that starts in that moment
# can't open the display.
Xvfb -displayfd 3 -screen 0 1280x1024x24 -nolisten tcp -noreset 3>"$dfile" >/dev/null 2>&1 &
xpid=$!
for i in $(seq 50); do [ -s "$dfile" ] && break; sleep 0.1; done
export DISPLAY=":$(head -1 "$dfile")"
# The pointer starts in the middle of the screen, where the forms open. Mono's WinForms walks the windows under the
# pointer with the server grabbed (Cursor.Position, CenterToScreen) and loops for ever on BadWindow when one of them is
# closing, which stalls every X client; so the pointer goes to a corner that no form covers.
python3 -c "import ctypes; x = ctypes.CDLL('libX11.so.6'); x.XOpenDisplay.restype = ctypes.c_void_p; d = ctypes.c_void_p(x.XOpenDisplay(None)); x.XDefaultRootWindow.restype = ctypes.c_ulong; x.XWarpPointer(d, ctypes.c_ulong(0), ctypes.c_ulong(x.XDefaultRootWindow(d)), 0, 0, 0, 0, 1279, 1023); x.XCloseDisplay(d)"
trap 'kill $xpid 2>/dev/null; rm -f "$dfile"' EXIT
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: *//')
runner="$packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
passed=0; failed=0
# The test projects that the solution builds: tests/NNN_Part.Tests/NNN_Part.Tests.*proj -> bin/Debug/NNN_Part.Tests.dll
for proj in $(grep -o 'tests[\\/][^"]*\.Tests\.[cv][sb]proj' Galnelia.sln | tr '\\' '/'); do
  dll="$(dirname "$proj")/bin/Debug/$(basename "${proj%.*}").dll"
  [ -f "$dll" ] || { failed=$((failed + 1)); echo "missing $dll"; continue; }
  dir=$(dirname "$dll")
  log=$(mktemp)
  # Output goes to a file, not a pipe, so that a process a test leaves behind can't hold the run open.
  ( cd "$dir" && exec timeout 900 mono "$runner" "$(basename "$dll")" -noshadow -verbose ) >"$log" 2>&1 </dev/null &
  pid=$!
  # Now and then Mono hangs unloading the tests' AppDomain after the last test, before xunit prints its summary: once the
  # assembly has finished, the runner gets 60 s to end, and the count is then taken from the lines of each test.
  waited=0
  while kill -0 $pid 2>/dev/null; do
    if grep -q '^  Finished: ' "$log"; then
      waited=$((waited + 1))
      [ $waited -gt 60 ] && { pkill -KILL -P $pid; kill $pid 2>/dev/null; echo "the runner of $dll did not end after its last test"; }
    fi
    sleep 1
  done
  wait $pid 2>/dev/null
  out=$(cat "$log"); rm -f "$log"
  echo "$out" | grep -vE '^\s*(Discovering|Discovered|Starting|Finished):|\[(STARTING|FINISHED)\]'
  line=$(echo "$out" | grep -E 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+' | tail -1)
  if [ -z "$line" ] && echo "$out" | grep -q '^  Finished: '; then
    line="Total: $(echo "$out" | grep -c '\[FINISHED\]'), Errors: 0, Failed: $(echo "$out" | grep -c '\[FAIL\]'), Skipped: $(echo "$out" | grep -c '\[SKIP\]')"
    echo "$line"
  fi
  if [ -z "$line" ]; then failed=$((failed + 1)); echo "no result from $dll"; continue; fi
  t=$(echo "$line" | sed -E 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/\1 \2 \3 \4/')
  set -- $t
  passed=$((passed + $1 - $2 - $3 - $4)); failed=$((failed + $2 + $3))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
