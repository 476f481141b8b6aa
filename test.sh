#!/usr/bin/env bash
# Builds ElbeZa.sln (and with it the databases) and runs every test project under Mono, inside Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build ElbeZa.sln -v quiet -nologo
runner=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all LANG=en_US.UTF-8
tests=$(ls bin/*.Tests.dll)
xvfb-run -a mono "$runner" $tests -parallel none -noshadow -xml bin/TestResults.xml
python3 - <<'PY'
import xml.etree.ElementTree as E
a = E.parse('bin/TestResults.xml').getroot().findall('assembly')
f = sum(int(x.get('failed')) + int(x.get('errors', 0)) for x in a)
print(f"{sum(int(x.get('passed')) for x in a)} passed, {f} failed")
PY
