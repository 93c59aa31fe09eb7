#!/bin/bash
# Starts Debian's slapd as the Active Directory stand-in: 127.0.0.1:${LDAP_PORT:-3890}, base dc=example,dc=test,
# schema stubs/ldap/ad.schema, rootDSE stubs/ldap/rootdse.ldif; the database (.data/ldap) is reloaded
# from stubs/ldap/accounts.ldif at each start. Anyone may read (but not passwords); accounts bind with theirs.
# Idle connections are closed after 5 s (AD: 15 min): Mono's LDAP client closes a bound connection at
# random risk of a crash (see README), but not one the server has closed.
set -e
cd "$(dirname "$0")/.."
R=$PWD; D=$R/.data/ldap; PORT=${LDAP_PORT:-3890}
[ -f "$D/slapd.pid" ] && kill -0 "$(cat "$D/slapd.pid")" 2>/dev/null && exit 0
rm -rf "$D/db"; mkdir -p "$D/db"
S=/etc/ldap/schema
cat > "$D/slapd.conf" <<CONF
include $S/core.schema
include $S/cosine.schema
include $S/inetorgperson.schema
include $R/stubs/ldap/ad.schema
pidfile $D/slapd.pid
modulepath /usr/lib/ldap
moduleload back_mdb
rootDSE $R/stubs/ldap/rootdse.ldif
defaultsearchbase "dc=example,dc=test"
idletimeout 5
database mdb
suffix "dc=example,dc=test"
directory $D/db
index objectClass,sAMAccountName,userPrincipalName,proxyAddresses eq
access to attrs=userPassword by anonymous auth by * none
access to * by * read
CONF
/usr/sbin/slapadd -q -f "$D/slapd.conf" -l stubs/ldap/accounts.ldif
/usr/sbin/slapd -f "$D/slapd.conf" -h "ldap://127.0.0.1:$PORT/"
for i in $(seq 50); do (echo > /dev/tcp/127.0.0.1/$PORT) 2>/dev/null && exit 0; sleep 0.2; done
echo "slapd did not start" >&2; exit 1
