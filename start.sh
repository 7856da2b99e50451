#!/usr/bin/env bash
# Starts the stand-in server and the program against it, in the working folder run/, where the
# program's c:\ralmeno\ files land. Build first with: dotnet build CyriNix.sln
set -eu
top=$(cd "$(dirname "$0")" && pwd)
port=${PORT:-8085}
bin="$top/CyriNix/bin/Debug/net48"
mkdir -p "$top/run" && cd "$top/run"
mono "$top/stubs/Server/bin/Debug/net48/Server.exe" "$port" stand-in.db > server.log &
server=$!
trap 'kill $server' EXIT
# The program's service addresses are settings in its config file: point them at the stand-in.
sed -i -e "s#<value>[^<]*servicesv1a.asmx</value>#<value>http://127.0.0.1:$port/generalservices/servicesv1a.asmx</value>#" \
       -e "s#<value>[^<]*licensing.asmx</value>#<value>http://127.0.0.1:$port/globalmanagement/licensing.asmx</value>#" "$bin/CyriNix.exe.config"
until (exec 3<>/dev/tcp/127.0.0.1/$port) 2>/dev/null; do sleep 0.2; done
mono "$bin/CyriNix.exe"
