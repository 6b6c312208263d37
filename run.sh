#!/usr/bin/env bash
# Builds AutoPaste and its stand-ins, then runs the tests (./run.sh test) or starts the program
# (./run.sh start [z_F_main]) under Mono, with the host settings of README.md.
set -e
cd "$(dirname "$0")"
top=$PWD
out=$top/src/bin/Debug/net48
dotnet build src/AutoPaste.vbproj -nologo -v q
gcc -shared -fPIC -o "$out/libuser32.so" stubs/win32.c -lX11
mkdir -p "$out/stubbin"
ln -sf "$top/stubs/cmd" "$out/stubbin/cmd.exe"
ln -sf "$top/stubs/cmd" "$out/stubbin/Notepad"
locale -a | grep -qi '^ja_JP.sjis$' || localedef --no-warnings=ascii -f SHIFT_JIS -i ja_JP ja_JP.SJIS || true
export LANG=ja_JP.SJIS MONO_IOMAP=all LD_PRELOAD=$out/libuser32.so
export ComSpec=$top/stubs/cmd PATH=$out/stubbin:$PATH MONO_REGISTRY_PATH=$top/stubs/registry
if [ -z "$DISPLAY" ]; then
  Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &
  pids=$!
  export DISPLAY=:99
  sleep 1
  # A window manager, so that Activated fires and only a click moves the focus, as on Windows.
  if [ "$1" = start ]; then openbox >/dev/null 2>&1 & pids="$! $pids"; fi
  trap "kill $pids 2>/dev/null" EXIT
fi
case "$1" in
  test)
    dotnet build tests/Tests.vbproj -nologo -v q
    cp "$out/libuser32.so" tests/bin/Debug/net48/
    # A fresh copy of the runner: the program's files (ini, fdata, sys) go beside its agent.
    rm -rf tests/bin/runner
    cp -r ~/.nuget/packages/nunit.consolerunner/3.16.3/tools tests/bin/runner
    mono tests/bin/runner/nunit3-console.exe tests/bin/Debug/net48/Tests.dll --noresult "${@:2}" </dev/null ;;
  start)
    cd "$out" && mono AutoPaste.exe "${@:2}" </dev/null ;;
  *) echo "usage: $0 test|start [z_F_main]"; exit 2 ;;
esac
