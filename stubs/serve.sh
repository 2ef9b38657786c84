# Sourced by start.sh and test.sh: starts the stand-in server on http://localhost:58978 until the
# caller exits, waits for it to listen, and puts the stand-in explorer on PATH.
dotnet stubs/ApiServer/bin/Debug/net10.0/ApiServer.dll &
trap "kill $!" EXIT
for i in $(seq 60); do (exec 3<>/dev/tcp/localhost/58978) 2>/dev/null && break; sleep 0.5; done
export PATH="$PWD/stubs:$PATH" MONO_IOMAP=all
