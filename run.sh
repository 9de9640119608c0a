#!/usr/bin/env bash
# Builds RC32 and the module stand-in (stubs/ModuleStandIn), starts the stand-in with two modules,
# 127.0.0.2 on protocol 1 and 127.0.0.3 on protocol 2.0, then starts the program (bash run.sh) or
# builds and runs the tests (bash run.sh test). Both point the broadcast setting at 127.0.0.1.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build -nologo -v q stubs/ModuleStandIn
mono stubs/ModuleStandIn/bin/Debug/net48/ModuleStandIn.exe 127.0.0.2:1 127.0.0.3:2.0 &
standin=$!
trap 'kill $standin 2>/dev/null' EXIT
sleep 1
if [ "${1:-}" = test ]; then
  dotnet build -nologo -v q tests
  xvfb-run -a mono tests/bin/Debug/net48/RC32.Tests.exe
else
  dotnet build -nologo -v q src
  sed -i 's/255\.255\.255\.255/127.0.0.1/' src/bin/Debug/net48/RC32.exe.config
  mono src/bin/Debug/net48/RC32.exe
fi
