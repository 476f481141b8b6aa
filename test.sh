#!/usr/bin/env bash
# Builds ElbeZa.sln (and with it the databases) and runs every test project under Mono, inside Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build ElbeZa.sln -v quiet -nologo
runner=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all LANG=en_US.UTF-8
# One Mono process a test assembly: Mono's Windows Forms does not survive several in one process.
status=0
for t in bin/*.Tests.dll; do
  xvfb-run -a mono "$runner" "$t" -parallel none -noshadow -xml "bin/$(basename "$t" .dll).xml" || status=1
done
python3 - <<'PY'
import glob, xml.etree.ElementTree as E
a = [x for f in glob.glob('bin/*.Tests.xml') for x in E.parse(f).getroot().findall('assembly')]
f = sum(int(x.get('failed')) + int(x.get('errors', 0)) for x in a)
print(f"{sum(int(x.get('passed')) for x in a)} passed, {f} failed")
PY
exit $status
