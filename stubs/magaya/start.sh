#!/usr/bin/env bash
# Stand-in for the logistics SOAP service: (re)starts MagayaStub.exe (built by
# `dotnet build stubs/magaya`) on the address of src/App.config, serving the folder given
# (the sample folder by default) to the user and password of src/App.config. The one it started
# before, by the process id in /tmp/welnofen-magaya.pid, is stopped first.
here=$(cd "$(dirname "$0")" && pwd)
pid=/tmp/welnofen-magaya.pid
[ -f "$pid" ] && kill "$(cat "$pid")" 2>/dev/null && sleep 1
(setsid mono "$here/bin/Debug/net48/MagayaStub.exe" http://127.0.0.1:8710/CSSoapService "${1:-$here/data}" replica replica \
  > /tmp/welnofen-magaya.log 2>&1 & echo $! > "$pid")
for i in $(seq 30); do (echo > /dev/tcp/127.0.0.1/8710) 2>/dev/null && break; sleep 1; done
cat /tmp/welnofen-magaya.log
