#!/bin/bash
# Installs what the build and the tests need, builds the page and runs the tests.
set -e
cd "$(dirname "$0")"
export DEBIAN_FRONTEND=noninteractive
apt-get update -q
apt-get install -y -q mono-complete mono-fastcgi-server4 nginx sqlite3 binutils-mingw-w64-x86-64
dotnet build src/App.vbproj -nologo
dotnet build tests/Tests.vbproj -nologo
status=0
mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe tests/bin/Tests.dll -noshadow -noappdomain -xml tests/bin/results.xml || status=$?
python3 -c "import xml.etree.ElementTree as t; a=t.parse('tests/bin/results.xml').getroot()[0].attrib; print(a['passed'], 'passed,', int(a['failed']) + int(a['errors']), 'failed')"
exit $status
