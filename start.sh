#!/usr/bin/env bash
# Starts a program of the project in the working folder run/, where its Windows paths
# (C:\IxneVik\DBM\...) resolve as file names: bash start.sh [IxneVik]
# For 012_IxneVik: starts MariaDB if needed and creates the database ixnevik if missing, places the
# stand-alone database marker C:\IxneVik\DBM\IxneVik.mdb, starts the licence-server stand-in
# (stubs/LicenceServer, always refuses) on localhost:8089, starts Xvfb when there is no DISPLAY.
# It does not create the offline marker: touch 'run/C:\IxneVik\DBM\offline.txt' for an offline try.
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
PART=${1:-IxneVik}
case "$PART" in
  IxneVik) ;;
  *) echo "usage: bash start.sh [IxneVik]" >&2; exit 2 ;;
esac
EXE=012_IxneVik/src/bin/Debug/IxneVik.exe
LIC=stubs/LicenceServer/bin/Debug/LicenceServer.exe
[ -f "$EXE" ] || dotnet build 012_IxneVik/src/IxneVik.vbproj -v q -clp:ErrorsOnly -nologo
[ -f "$LIC" ] || dotnet build stubs/LicenceServer/LicenceServer.csproj -v q -clp:ErrorsOnly -nologo
mkdir -p run

mysqladmin ping >/dev/null 2>&1 || service mariadb start
mariadb -e 'USE ixnevik' 2>/dev/null || sh 012_IxneVik/db/create.sh ixnevik
touch 'run/C:\IxneVik\DBM\IxneVik.mdb'
# 012 starts its helpers as C:\IxneVik\Bin\<name>.exe (ONRUPD.exe REBOOT from the 終了 menu, IxneVikns.exe,
# IxneVikup.exe), and ONRUPD restarts C:\IxneVik\Bin\IxneVik.exe. Under Mono Process.Start looks for
# /IxneVik/Bin/<name>.exe and runs mono on the name as written, the file 'C:\IxneVik\Bin\<name>.exe' of the
# working folder: the first is a link to the build, the second a copy (so ONRUPD's UPDATE installs over a
# copy), and MONO_PATH finds 012's dlls for both.
mkdir -p /IxneVik/Bin
for f in 012_IxneVik/src/bin/Debug/IxneVik.exe 007_ONRUPD/src/bin/Debug/ONRUPD.exe 013_ONRegins/src/bin/Debug/IxneVikns.exe 009_PrileLin/src/bin/Debug/IxneVikup.exe; do
  [ -f "$f" ] || dotnet build "${f%/bin/*}" -v q -clp:ErrorsOnly -nologo
  ln -sf "$ROOT/$f" "/IxneVik/Bin/${f##*/}"
  cp -f "$f" "run/C:\\IxneVik\\Bin\\${f##*/}"; cp -f "$f.config" "run/C:\\IxneVik\\Bin\\${f##*/}.config"
done
export MONO_PATH=$ROOT/012_IxneVik/src/bin/Debug

PIDS=()
trap 'for p in "${PIDS[@]}"; do kill "$p" 2>/dev/null || true; done' EXIT
trap 'exit 130' INT TERM
mono "$LIC" 8089 > run/LicenceServer.log 2>&1 & PIDS+=($!)
export IXNEVIK_SERVER=localhost:8089
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :77 -screen 0 1600x900x24 > run/Xvfb.log 2>&1 & PIDS+=($!)
  export DISPLAY=:77
  sleep 1
fi
cd run
mono "$ROOT/$EXE"
# After 終了 (REBOOT) or a version-up, ONRUPD restarts the program: keep the servers while it runs.
while pgrep -f 'C:\\IxneVik\\Bin\\(ONRUPD|IxneVik)\.exe' >/dev/null; do sleep 2; done
