#!/bin/bash
# Installs what LANwriter needs, builds every part, starts the hosts the tests use and runs all tests.
# Ends with a line "N passed, N failed".
cd "$(dirname "$0")"
export DEBIAN_FRONTEND=noninteractive MONO_IOMAP=all
export MONO_EVENTLOG_TYPE="local:$PWD/.run/eventlog"
mkdir -p .run

# Debian's packages: Mono to run the parts, and the hosts that stand in for Windows servers.
PACKAGES="mono-complete slapd ldap-utils xvfb xauth postgresql nginx-light mono-fastcgi-server4"
if ! dpkg -s $PACKAGES >/dev/null 2>&1; then
    apt-get update -qq && apt-get install -y -qq $PACKAGES >/dev/null || exit 1
fi

dotnet build LANwriter.slnx -v q -nologo 2>&1 | grep -E " error |rror\(s\)" ; [ "${PIPESTATUS[0]}" = 0 ] || exit 1

# Hosts the tests need, on loopback: the site, with the database and the directory that hosts/web.sh starts.
bash hosts/web.sh && cp tests/web/seed.aspx 011_LANwriter/src/ || exit 1

RUNNER=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe)
xvfb-run -a mono "$RUNNER" tests/VBTests/bin/Debug/net48/VBTests.dll tests/CSTests/bin/Debug/net48/CSTests.dll \
    -noshadow -xml .run/results.xml
status=$?
python3 - <<'PY'
import xml.etree.ElementTree as ET
runs = ET.parse(".run/results.xml").getroot().findall("assembly")
count = lambda name: sum(int(a.get(name) or 0) for a in runs)
print(f"{count('passed')} passed, {count('failed') + count('errors')} failed")
PY
exit $status
