#!/bin/sh
# Builds what changed, points the program's service addresses at the stand-in server of
# stubs/ProjectServer on 127.0.0.1:$PORT (8088 when unset), starts that server and then the program
# on the display; the server stops when the program ends. Where CUPS is installed, it starts it
# with the cups-pdf printer (stubs/printer.sh).
set -e
cd "$(dirname "$0")"
dotnet build TimeSheetForProject.slnx -nologo -v q
! command -v cupsd >/dev/null || stubs/printer.sh
port=${PORT:-8088}
bin=TimeSheetForProject/bin/Debug/net48
sed -i "s#<value>http://[^<]*/\(Service.asmx\|QlmService.asmx\)</value>#<value>http://127.0.0.1:$port/\1</value>#" $bin/TimeSheetForProject.exe.config
mono stubs/ProjectServer/bin/Debug/net48/ProjectServer.exe "$port" > stubs/ProjectServer/bin/server.log 2>&1 &
trap "kill $!" EXIT
MONO_IOMAP=all mono $bin/TimeSheetForProject.exe
