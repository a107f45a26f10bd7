#!/bin/bash
# Starts OpenLDAP's slapd on 127.0.0.1:389 as the directory of domain lanwriter.test (stubs/ldap), as
# root; does nothing when it already runs. "hosts/ldap.sh stop" stops it.
cd "$(dirname "$0")/.."
RUN=$PWD/.run/ldap STUBS=$PWD/stubs/ldap
if [ "$1" = stop ]; then
    [ -f "$RUN/slapd.pid" ] && kill "$(cat "$RUN/slapd.pid")"
    exit 0
fi
grep -q " lanwriter.test$" /etc/hosts || echo "127.0.0.1 lanwriter.test" >> /etc/hosts
ldapsearch -x -H ldap://127.0.0.1 -b dc=lanwriter,dc=test -s base >/dev/null 2>&1 && exit 0
# Debian's own slapd service, if its install started it, holds port 389.
[ -f /run/slapd/slapd.pid ] && service slapd stop >/dev/null
rm -rf "$RUN" && mkdir -p "$RUN/db"
sed "s|@RUN@|$RUN|;s|@STUBS@|$STUBS|" "$STUBS/slapd.conf" > "$RUN/slapd.conf"
slapadd -q -f "$RUN/slapd.conf" -l "$STUBS/data.ldif" && slapd -f "$RUN/slapd.conf" -h ldap://127.0.0.1:389/
