#!/usr/bin/env bash
# Builds the program, the SOAP stand-in and the tests, starts both stand-ins (the SOAP one on a
# copy of its sample folder, named to the tests by MAGAYA_DATA) and runs the tests under Mono.
set -eo pipefail
cd "$(dirname "$0")/.."
export LANG=es_EC.UTF-8 MONO_IOMAP=all ODBCSYSINI=$PWD/stubs/erp MAGAYA_DATA=/tmp/welnofen-magaya-data
dotnet build tests -nologo -v q
dotnet build stubs/magaya -nologo -v q
stubs/erp/start.sh
rm -rf "$MAGAYA_DATA" && cp -r stubs/magaya/data "$MAGAYA_DATA"
stubs/magaya/start.sh "$MAGAYA_DATA"
runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe
mono "$runner" tests/bin/Debug/net48/ApiTramitesWelnofen.Tests.dll -noshadow | tee /tmp/welnofen-tests.log
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/echo "$((\1-\2-\3-\4)) passed, $((\2+\3)) failed, \4 skipped"/p' /tmp/welnofen-tests.log | tail -1 | bash
