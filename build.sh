#!/usr/bin/env bash
# Builds the Windows stand-ins and the four parts; "./build.sh test" then runs the tests under Xvfb
# with the stand-ins loaded.
set -e
cd "$(dirname "$0")"
bash stubs/build.sh
for p in 001_Exactexset/src/Exactexset 002_Draritec/src/Draritec 003_Exactst/src/Exactst 004_SetupExactserver/src/SetupExactserver; do
  dotnet build -nologo -v q "$p.vbproj"
done
if [ "${1:-}" = test ]; then
  dotnet build -nologo -v q tests/Tests.vbproj
  export WINROOT="$PWD/winroot/test"
  . stubs/winrun
  xvfb-run -a -s "-noreset -screen 0 1280x800x24" dotnet test --no-build --logger "console;verbosity=normal" tests/Tests.vbproj -- RunConfiguration.TestSessionTimeout=2400000
fi
