#!/usr/bin/env bash
# Starts a program of the project in the working folder run/, where its Windows paths
# (C:\IxneVik\DBM\...) resolve as file names: bash start.sh [IxneVik|ONRUPD|LAUREL|IxneVikup|IxneVikcc|IxneVikns] [arguments]
# For every program: starts MariaDB if needed and creates the database ixnevik if missing, places the
# stand-alone database marker C:\IxneVik\DBM\IxneVik.mdb, starts the licence-server stand-in
# (stubs/LicenceServer, always refuses) on localhost:8089 and the upload-server stand-in (stubs/UploadServer,
# HTTP 127.0.0.1:18080, FTP 2121, files under run/uploads), starts Xvfb when there is no DISPLAY.
# It does not create the offline marker: mkdir -p run && touch 'run/C:\IxneVik\DBM\offline.txt' for an offline try.
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
PART=${1:-IxneVik}
shift || true
case "$PART" in
  IxneVik) EXE=012_IxneVik/src/bin/Debug/IxneVik.exe ;;
  ONRUPD) EXE=007_ONRUPD/src/bin/Debug/ONRUPD.exe ;;
  LAUREL) EXE=008_LAUREL/src/bin/Debug/LAUREL.exe ;;
  IxneVikup) EXE=009_PrileLin/src/bin/Debug/IxneVikup.exe ;;
  IxneVikcc) EXE=011_ONRegicc/src/bin/Debug/IxneVikcc.exe ;;
  IxneVikns) EXE=013_ONRegins/src/bin/Debug/IxneVikns.exe ;;
  *) echo "usage: bash start.sh [IxneVik|ONRUPD|LAUREL|IxneVikup|IxneVikcc|IxneVikns] [arguments]" >&2; exit 2 ;;
esac
LIC=stubs/LicenceServer/bin/Debug/LicenceServer.exe
UPL=stubs/UploadServer/bin/Debug/UploadServer.exe
[ -f "$LIC" ] || dotnet build stubs/LicenceServer/LicenceServer.csproj -v q -clp:ErrorsOnly -nologo
[ -f "$UPL" ] || dotnet build stubs/UploadServer/UploadServer.csproj -v q -clp:ErrorsOnly -nologo
mkdir -p run

mysqladmin ping >/dev/null 2>&1 || service mariadb start
mariadb -e 'USE ixnevik' 2>/dev/null || sh 012_IxneVik/db/create.sh ixnevik
touch 'run/C:\IxneVik\DBM\IxneVik.mdb'
# 012 starts its helpers as C:\IxneVik\Bin\<name>.exe (ONRUPD.exe REBOOT from the 終了 menu, IxneVikns.exe,
# IxneVikup.exe, IxneVikcc.exe) and C:\Laurel\BIN\LAUREL.exe, the last two only when the file exists (and the
# folders C:\Laurel and C:\Laurel\BIN for LAUREL); ONRUPD restarts C:\IxneVik\Bin\IxneVik.exe. Under Mono
# Process.Start looks for /IxneVik/Bin/<name>.exe (/Laurel/BIN/LAUREL.exe) and runs mono on the name as written,
# the file 'C:\IxneVik\Bin\<name>.exe' of the working folder: the first is a link to the build, the second a
# copy (so ONRUPD's UPDATE installs over a copy), and MONO_PATH finds 012's dlls for both.
mkdir -p 'run/C:\Laurel' 'run/C:\Laurel\BIN'
# The cash changers' drivers are installed in the folders C:\OPOS\GLORY\RT300 (Glory) and C:\Laurel\LADY-f (Laurel),
# which 基本設定 looks for before it turns the changer on; the changer stand-in (stubs/CashChanger) takes their place.
mkdir -p 'run/C:\OPOS\GLORY\RT300' 'run/C:\Laurel\LADY-f'
# The Stera terminal's OPOS control (stand-in: stubs/CatTerminal) is installed with its key
# HKLM\SOFTWARE\WOW6432Node\OLEforRetail\ServiceOPOS\CAT\STERA_OCX, without which 012 turns Stera off as it starts;
# Mono keeps HKLM under MONO_REGISTRY_PATH, a key as a folder (its name in lower case) with its values in values.xml.
export MONO_REGISTRY_PATH=$ROOT/run/registry
k=run/registry/LocalMachine/software/wow6432node/oleforretail/serviceopos/cat/stera_ocx
mkdir -p $k && printf '<values>\n<value name="" type="string">OPOS.CAT.STERA_OCX.SO.1</value>\n<value name="Port" type="string">COM1</value>\n</values>' > $k/values.xml
for f in 012_IxneVik/src/bin/Debug/IxneVik.exe 007_ONRUPD/src/bin/Debug/ONRUPD.exe 013_ONRegins/src/bin/Debug/IxneVikns.exe \
         009_PrileLin/src/bin/Debug/IxneVikup.exe 011_ONRegicc/src/bin/Debug/IxneVikcc.exe 008_LAUREL/src/bin/Debug/LAUREL.exe; do
  case "$f" in */LAUREL.exe) d='C:\Laurel\BIN' ;; *) d='C:\IxneVik\Bin' ;; esac
  u=${d#C:}; u=${u//\\//}
  [ -f "$f" ] || dotnet build "${f%/bin/*}" -v q -clp:ErrorsOnly -nologo
  mkdir -p "$u"; ln -sf "$ROOT/$f" "$u/${f##*/}"
  cp -f "$f" "run/$d\\${f##*/}"; cp -f "$f.config" "run/$d\\${f##*/}.config"
done
# 終　了's F9/F10 start the Windows control panel as control.exe, its F4 the Windows shutdown as shutdown.exe: Mono's
# Process.Start finds those bare names in the working folder, where start.sh places their stand-in (stubs/ControlPanel).
[ -f stubs/ControlPanel/bin/Debug/control.exe ] || dotnet build stubs/ControlPanel/ControlPanel.csproj -v q -clp:ErrorsOnly -nologo
cp -f stubs/ControlPanel/bin/Debug/control.exe run/control.exe
cp -f stubs/ControlPanel/bin/Debug/control.exe run/shutdown.exe
# The closing's journal backup runs xcopy through the Windows command processor named in ComSpec (stubs/CommandProcessor).
[ -f stubs/CommandProcessor/bin/Debug/cmd.exe ] || dotnet build stubs/CommandProcessor/CommandProcessor.csproj -v q -clp:ErrorsOnly -nologo
export ComSpec=$ROOT/stubs/CommandProcessor/bin/Debug/cmd.exe
# ONRUPD's UPDATE installs LAUREL as C:\Laurel\Bin\LAUREL.exe, which 012 starts as C:\Laurel\BIN\LAUREL.exe: one file.
for f in LAUREL.exe LAUREL.exe.config; do ln -sfn "C:\\Laurel\\BIN\\$f" "run/C:\\Laurel\\Bin\\$f"; done
# The programs write their day logs as the names C:\IxneVik\LOG\LOGdd.txt, while 009 lists the folder C:\IxneVik\LOG
# for the two newest: each name is a hard link to that file in the folder (a day not yet written is an empty file
# dated 1970, which the programs overwrite as a log of an earlier day).
mkdir -p 'run/C:\IxneVik\LOG'
for d in $(seq -w 1 31); do
  f="run/C:\\IxneVik\\LOG\\LOG$d.txt" l="run/C:\\IxneVik\\LOG/LOG$d.txt"
  [ "$f" -ef "$l" ] && continue
  if [ -e "$f" ]; then mv -f "$f" "$l"; else [ -e "$l" ] || touch -d @0 "$l"; fi
  ln "$l" "$f"
done
export MONO_PATH=$ROOT/012_IxneVik/src/bin/Debug
# The copies in run/ find 012's stand-in for wininet.dll and winspool.drv (libwinapi.so, stubs/WinApi) beside the build.
export LD_LIBRARY_PATH=$ROOT/012_IxneVik/src/bin/Debug${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}
# The programs are Japanese: the ja_JP.UTF-8 locale (made here where it is missing) gives them yen and Japanese dates.
locale -a 2>/dev/null | grep -qix 'ja_JP.utf-\?8' || localedef -i ja_JP -c -f UTF-8 ja_JP.UTF-8
export LC_ALL=ja_JP.UTF-8
# In it fontconfig gives the forms' ＭＳ ゴシック / ＭＳ 明朝 the IPA fonts (installed here where missing); with no
# Japanese font, a label whose text is taller than it (the sales screen's amounts) stays blank under Mono.
dpkg -s fonts-ipafont-gothic fonts-ipafont-mincho >/dev/null 2>&1 || { apt-get update -q && apt-get install -y -q fonts-ipafont-gothic fonts-ipafont-mincho; }
# From 27 pt up ＭＳ ゴシック is drawn at 97 %, from 54 pt up at 87 % (stubs/fontconfig), so that its line fits the
# labels one line high.
export FONTCONFIG_FILE=$ROOT/stubs/fontconfig/fonts.conf

# The helpers' own settings, as 012 writes them when it starts them (only when missing): LAUREL's
# "<development 0/1>,<log folder>,<collection mode>", IxneVikcc's "<log folder>,", and the link file of
# IxneVikns/IxneVikup "<user>,<DB folder>,<state>,<business day>,<opening no>,<POS>,<SQL server>,".
case "$PART" in
  LAUREL) [ -f 'run/C:\Laurel\BIN\LAUREL.txt' ] || printf '0,C:\\IxneVik\\LOG,0' > 'run/C:\Laurel\BIN\LAUREL.txt' ;;
  IxneVikcc) [ -f 'run/C:\IxneVik\Bin\IxneVikcc.txt' ] || printf 'C:\\IxneVik\\LOG,' > 'run/C:\IxneVik\Bin\IxneVikcc.txt' ;;
  IxneVikup|IxneVikns) [ -f 'run/C:\IxneVik\BIN\IxneVikns.txt' ] || printf '10001,C:\\IxneVik\\DBM,0,%s,0,0,,' "$(date +%Y%m%d)" > 'run/C:\IxneVik\BIN\IxneVikns.txt' ;;
esac

PIDS=()
trap 'for p in "${PIDS[@]}"; do kill "$p" 2>/dev/null || true; done' EXIT
trap 'exit 130' INT TERM
mono "$LIC" 8089 > run/LicenceServer.log 2>&1 & PIDS+=($!)
export IXNEVIK_SERVER=localhost:8089
mono "$UPL" run/uploads http://127.0.0.1:18080/ 2121 > run/UploadServer.log 2>&1 & PIDS+=($!)
export PRILELIN_HTTP=http://127.0.0.1:18080/ PRILELIN_FTP=127.0.0.1:2121
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :77 -noreset -screen 0 1600x900x24 > run/Xvfb.log 2>&1 & PIDS+=($!)
  export DISPLAY=:77
  sleep 1
fi
cd run
mono "$ROOT/$EXE" "$@"
# After 終了 (REBOOT) or a version-up, ONRUPD restarts the program: keep the servers while it runs.
while pgrep -f 'C:\\IxneVik\\Bin\\(ONRUPD|IxneVik)\.exe' >/dev/null; do sleep 2; done
