#!/usr/bin/env bash
# Builds the stand-ins when needed: ptyshim.so (the modem-line shim, gcc), ModuleSim.exe (the
# module) and Linearizzatore.exe (EasyLP's external tools). Build outputs are not committed.
set -e
cd "$(dirname "$0")"
[ ptyshim.so -nt ptyshim.c ] || gcc -shared -fPIC -O2 -o ptyshim.so ptyshim.c -ldl
for p in ModuleSim Linearizzatore; do
    exe=$p/bin/Debug/net48/$p.exe
    if [ ! -f "$exe" ] || [ -n "$(find $p -name '*.vb*' -newer "$exe" -not -path '*/obj/*')" ]; then
        dotnet build "$p/$p.vbproj" -nologo -v q >/dev/null
    fi
done
