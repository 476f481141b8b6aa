#!/usr/bin/env bash
# Builds ElbeZa.sln (and with it the databases) and runs every test project under Mono, inside Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
# One X server (Xvfb) for the whole run.
if [ -z "${ELBEZA_TEST_X:-}" ]; then ELBEZA_TEST_X=1 exec xvfb-run -a "$0" "$@"; fi
dotnet build ElbeZa.sln -v quiet -nologo -clp:ErrorsOnly
# A copy of the runner of this checkout's own: the programs' start-up folder is the runner's.
rm -rf bin/xunit; cp -r "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48 bin/xunit
runner=bin/xunit/xunit.console.exe
export MONO_IOMAP=all LANG=en_US.UTF-8
# One Mono process a test assembly: Mono's Windows Forms does not survive several in one process.
rm -f bin/*.Tests.xml
i=0
for t in bin/*.Tests.dll; do
  # A clean profile for each assembly: Mono keeps HKCU under $HOME/.mono/registry, and the
  # single-instance lock files live in the temp folder (lower case: MONO_IOMAP folds path case).
  i=$((i + 1)); profile="/tmp/elbezatests$$-$i"; rm -rf "$profile"; mkdir -p "$profile"
  # The results file decides: a process that hangs on its way out after the last test is ended.
  # Mono itself (libgdiplus) now and then dies natively and writes no results: such a run is tried once more.
  for try in 1 2; do
    [ -f "bin/$(basename "$t" .dll).xml" ] && break
    rm -rf "$profile"; mkdir -p "$profile"
    HOME="$profile" TMPDIR="$profile" timeout -k 10 900 mono "$runner" "$t" -parallel none -noshadow -xml "bin/$(basename "$t" .dll).xml" || true
  done
done
python3 - <<'PY'
import glob, os, sys, xml.etree.ElementTree as E
a, f = [], 0
for t in glob.glob('bin/*.Tests.dll'):
    x = t[:-4] + '.xml'
    if not os.path.exists(x):
        print('no results from ' + t); f += 1; continue
    a += E.parse(x).getroot().findall('assembly')
f += sum(int(x.get('failed')) + int(x.get('errors', 0)) for x in a)
print(f"{sum(int(x.get('passed')) for x in a)} passed, {f} failed")
sys.exit(1 if f else 0)
PY
