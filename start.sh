#!/bin/bash
# Starts one program on this machine, with what it needs from stubs/ (build first, see README):
#   ./start.sh jalsania | instalador | notifyicon     (under Xvfb: xvfb-run -a ./start.sh ...)
set -e
top=$(cd "$(dirname "$0")" && pwd)
export LANG=es_ES.UTF-8
# The help viewer that Help.ShowHelp starts (Mono reads it from MONO_HELP_VIEWER).
export MONO_HELP_VIEWER=xchm
case "$1" in
  jalsania)
    "$top/mariadb.sh"
    mkdir -p "$top/run/Resources" && cd "$top/run"
    # Ayuda opens AppPath\Resources\Ayuda VELTEVIK Retail.chm; AppPath is this working folder.
    ln -sf "$top/001_JalsaNia/src/Resources/Ayuda VELTEVIK Retail.chm" Resources/
    exec mono "$top/001_JalsaNia/src/bin/Debug/net48/JalsaNia.exe" ;;
  instalador)
    cd "$top/stubs/instalador" && mkdir -p "C:/windows/system32"
    PATH="$top/stubs/bin:$PATH" MONO_IOMAP=all exec mono "$top/002_InstaladorVELTEVIKRetail/src/bin/Debug/net48/InstaladorVELTEVIKRetail.exe" ;;
  notifyicon)
    exec mono "$top/003_NotifyIcon/example/bin/Debug/net48/Example.exe" ;;
  *) echo "usage: $0 jalsania|instalador|notifyicon" >&2; exit 2 ;;
esac
