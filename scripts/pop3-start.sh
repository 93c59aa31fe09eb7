#!/bin/bash
# Starts Debian's dovecot-pop3d as the POP3 server of the agent's mailboxes: 127.0.0.1:${POP3_PORT:-11110},
# private config and state in .data/pop3/, passwd-file auth with one test mailbox
# spam@example.test / SpamPop3 whose maildir is .data/pop3/mail (drop mail files into mail/new/).
set -e
cd "$(dirname "$0")/.."
D=$PWD/.data/pop3
PORT=${POP3_PORT:-11110}
[ -f "$D/run/master.pid" ] && kill -0 "$(cat "$D/run/master.pid")" 2>/dev/null && exit 0
# dovecot gives no mail access to uid 0: under root the mailbox belongs to the dovecot user
U=$(id -un); [ "$U" = root ] && U=dovecot
mkdir -p "$D/run" "$D/state" "$D/mail/new" "$D/mail/cur" "$D/mail/tmp"
chown -R "$U" "$D/mail" 2>/dev/null || true
echo 'spam@example.test:{PLAIN}SpamPop3' > "$D/passwd"
cat > "$D/dovecot.conf" <<CONF
base_dir = $D/run
state_dir = $D/state
log_path = $D/dovecot.log
protocols = pop3
listen = 127.0.0.1
ssl = no
disable_plaintext_auth = no
auth_mechanisms = plain login
mail_location = maildir:$D/mail
first_valid_uid = 1
passdb {
  driver = passwd-file
  args = scheme=PLAIN $D/passwd
}
userdb {
  driver = static
  args = uid=$(id -u "$U") gid=$(id -g "$U") home=$D/mail
}
service pop3-login {
  inet_listener pop3 {
    address = 127.0.0.1
    port = $PORT
  }
}
CONF
# not root: every dovecot process runs as this user
[ "$(id -un)" = root ] || printf 'default_login_user = %s\ndefault_internal_user = %s\ndefault_internal_group = %s\nservice pop3-login {\n  chroot =\n}\n' "$U" "$U" "$(id -gn)" >> "$D/dovecot.conf"
/usr/sbin/dovecot -c "$D/dovecot.conf"
for i in $(seq 50); do (echo > /dev/tcp/127.0.0.1/$PORT) 2>/dev/null && exit 0; sleep 0.2; done
echo "dovecot did not start (see .data/pop3/dovecot.log)" >&2; exit 1
