#!/usr/bin/env bash
# Builds and starts Euro2004 under Mono; "./run.sh test" builds and runs the tests instead.
set -euo pipefail
cd "$(dirname "$0")"

missing=()
for pkg in mono-devel libmono-system-windows-forms4.0-cil libgdiplus xvfb xauth; do
  dpkg -s "$pkg" >/dev/null 2>&1 || missing+=("$pkg")
done
if [ ${#missing[@]} -gt 0 ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends "${missing[@]}" >/dev/null
fi

# The program reads and saves its data under \program files\euro2004\; files already there hold
# the user's results and are kept.
mkdir -p "/program files/euro2004"
cp -n src/data/*.xml "/program files/euro2004/"
export MONO_IOMAP=all

if [ "${1:-}" = test ]; then
  dotnet build tests -nologo -v q
  # A private X server for the forms: Xvfb picks a free display itself and names it once it
  # accepts connections; if it cannot start, its own messages say why.
  xlog=$(mktemp -d)
  Xvfb -displayfd 3 -nolisten tcp 3>"$xlog/display" 2>"$xlog/log" &
  xpid=$!
  trap 'kill $xpid 2>/dev/null; wait $xpid; rm -rf "$xlog"' EXIT
  for _ in $(seq 200); do
    [ -s "$xlog/display" ] || ! kill -0 $xpid 2>/dev/null && break
    sleep 0.1
  done
  [ -s "$xlog/display" ] || { echo "Xvfb did not start:" >&2; cat "$xlog/log" >&2; exit 1; }
  export DISPLAY=":$(head -n 1 "$xlog/display")"
  dotnet test tests --no-build -nologo
else
  dotnet build src -nologo -v q
  exec mono src/bin/Debug/net48/Euro2004.exe
fi
