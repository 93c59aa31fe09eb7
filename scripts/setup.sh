#!/bin/bash
# Installs the Debian packages SpamCenter needs here; idempotent (only what is missing).
set -e
PKGS="mono-complete mono-fastcgi-server4 nginx-light mariadb-server xvfb xauth dovecot-pop3d slapd ldap-utils python3-aiosmtpd"
missing=""
for p in $PKGS; do
  dpkg-query -W -f='${Status}' "$p" 2>/dev/null | grep -q "install ok installed" || missing="$missing $p"
done
if [ -n "$missing" ]; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -qq
  apt-get install -y -qq --no-install-recommends $missing
fi
# Debian's services must not run on their own: the project's scripts start private instances.
for s in mariadb nginx dovecot slapd; do service "$s" stop >/dev/null 2>&1 || true; done
# Mono's global web.config registers asp: in System.Web.Entity, which Debian does not ship.
sed -i '/System.Web.Entity/d' /etc/mono/4.5/web.config 2>/dev/null || true
