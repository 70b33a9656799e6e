#!/usr/bin/env bash
# Start command: runs one program against the module stand-in on /dev/ttyUSB0.
#   stubs/start.sh <EasyLP|EasyZ10DIN|EasyZ10DOUT> [model] [address]
# model: T121 (default), T120, K120, K121 for EasyLP; DIN for EasyZ10DIN; DOUT for EasyZ10DOUT.
# Builds when needed, puts EasyLP's stand-in tools beside EasyLP.exe when absent, installs the
# program's shipped INI into $HOME/Dratefen/... when absent (as an installer would) with [GENERAL]
# UPDATE pointing at the stand-in feed, starts the line (socat + ModuleSim) and runs the program under Mono; the line stops when the program exits.
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
cd "$root"
case "$1" in
    EasyLP)      src=001_EasyLP/src;      proj=EasyLP;      ini=EasyLP.ini;        dir=EasyLP;        model=${2:-T121} ;;
    EasyZ10DIN)  src=002_EasyZ10DIN/src;  proj=EasyZ10DIN;  ini=Easy_Z_10_DIN.ini; dir=Easy_Z_10_DIN; model=${2:-DIN} ;;
    EasyZ10DOUT) src=003_EasyZ10DOUT/src; proj=EasyZ10DOUT; ini=Easy_Z_10DOUT.ini; dir=Easy_Z_10DOUT; model=${2:-DOUT} ;;
    *) echo "usage: $0 <EasyLP|EasyZ10DIN|EasyZ10DOUT> [model] [address]" >&2; exit 2 ;;
esac
address=${3:-1}

bash stubs/build.sh
bin=$src/bin/Debug/net48
if [ ! -f "$bin/$proj.exe" ] || [ -n "$(find $src Controlli common -newer "$bin/$proj.exe" -type f -not -path '*/bin/*' -not -path '*/obj/*' | head -1)" ]; then
    dotnet build "$src/$proj.vbproj" -nologo -v q
fi

# The shipped INI, installed once, pointed at the stand-in feed (root element = UPDATE-NAME).
target="$HOME/Dratefen/$dir/$ini"
if [ ! -f "$target" ] && [ -f "$src/$ini" ]; then
    mkdir -p "$(dirname "$target")"
    feed="$root/stubs/update-$proj.xml"
    awk -v feed="$feed" -v name="$proj" '
        function fine() { if (gen) { if (!u) print "UPDATE=" feed; if (!n) print "UPDATE-NAME=" name } gen = 0 }
        /^[ \t]*\[/ { fine(); gen = (toupper($0) ~ /^[ \t]*\[GENERAL\]/) ; print; next }
        gen && toupper($0) ~ /^[ \t]*UPDATE[ \t]*=/      { print "UPDATE=" feed; u = 1; next }
        gen && toupper($0) ~ /^[ \t]*UPDATE-NAME[ \t]*=/ { print "UPDATE-NAME=" name; n = 1; next }
        { print }
        END { fine() }' "$src/$ini" | tr -d '\r' > "$target"
fi
# The linearisation tables EasyLP's sensors name (FILE paths are relative to the INI's folder).
if [ -d "$src/Tabelle" ] && [ ! -d "$(dirname "$target")/Tabelle" ]; then
    cp -r "$src/Tabelle" "$(dirname "$target")/"
fi

# EasyLP's external curve tools: the stand-in beside EasyLP.exe under both names, when absent.
if [ "$proj" = EasyLP ]; then
    for tool in "Linearizzatore KT121.exe" "Linearizzatore K121-S311A.exe"; do
        [ -f "$bin/$tool" ] || cp stubs/Linearizzatore/bin/Debug/net48/Linearizzatore.exe "$bin/$tool"
    done
fi

# The line: a pseudo-terminal linked as /dev/ttyUSB0, the module stand-in on its other end.
if [ -e /dev/ttyUSB0 ]; then echo "/dev/ttyUSB0 is in use" >&2; exit 1; fi
[ -L /dev/ttyUSB0 ] && rm -f /dev/ttyUSB0
socat PTY,link=/dev/ttyUSB0,raw,echo=0 "EXEC:mono $root/stubs/ModuleSim/bin/Debug/net48/ModuleSim.exe $model $address" &
line=$!
trap 'kill $line 2>/dev/null; wait $line 2>/dev/null' EXIT
for i in $(seq 50); do [ -e /dev/ttyUSB0 ] && break; sleep 0.1; done

run=(mono "$proj.exe")
[ -n "${DISPLAY:-}" ] || run=(xvfb-run -a "${run[@]}")
cd "$bin"
MONO_IOMAP=all LD_PRELOAD="$root/stubs/ptyshim.so" "${run[@]}"
