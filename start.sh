#!/usr/bin/env bash
# Starts PrecioUnico: builds it when needed, then runs it with mono in run/, the folder it works
# in (its database, its exports and their copies live there), under xvfb-run when there is no display.
set -e
cd "$(dirname "$0")"
exe=src/bin/Debug/net48/PrecioUnico.exe
if [ ! -f "$exe" ] || [ -n "$(find src stubs -type f -newer "$exe" -not -path '*/bin/*' -not -path '*/obj/*' | head -n 1)" ]; then
  dotnet build src -nologo -v quiet
fi
# The Windows folder that the export clears is, here, a folder of that literal name.
mkdir -p run 'run/c:\SistemaPrecioUnico' run/C:/Windows/system32
# The stand-ins for calc.exe and notepad.exe go where the Accesorios menu looks first. Shell
# checks that the path's literal name exists, then runs it with its backslashes turned to slashes.
for prog in calc notepad; do
  install -m 755 "stubs/$prog.exe" "run/C:/Windows/system32/$prog.exe"
  install -m 755 "stubs/$prog.exe" "run/C:\\Windows\\system32\\$prog.exe"
done
cd run
[ -f Prec_Unico.mdb ] || sqlite3 Prec_Unico.mdb < ../src/Prec_Unico.sql
if [ -n "${DISPLAY:-}" ]; then exec mono "../$exe"; else exec xvfb-run -a mono "../$exe"; fi
