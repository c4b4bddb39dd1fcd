#!/usr/bin/env bash
# Starts the hosts that PopTester's and dalnonex's tests and tries use, all on 127.0.0.1 (as root):
#   POP3 1110 and IMAP 1143 (dovecot): user test, password secret, 3 messages in INBOX
#   SMTP 2525 with AUTH (user test, password secret) and SMTP 25 without: messages go to DIR/mail/<port>/
#   DNS 53 (dnsmasq): example.test has MX localhost; other names have none
#   usage-log receiver 8089 (stubs/UsageLogReceiver, built first): lines go to DIR/usagelog.txt
# Usage: tests/hosts/start.sh [DIR]   (DIR defaults to /tmp/poptester-hosts); stop.sh [DIR] stops them.
set -e
here=$(cd "$(dirname "$0")" && pwd)
dir=${1:-/tmp/poptester-hosts}
"$here/stop.sh" "$dir" 2>/dev/null || true
rm -rf "$dir"
mkdir -p "$dir"/home/test/Maildir/{new,cur,tmp} "$dir/mail"
chmod 755 "$dir"
for i in 1 2 3; do
    printf 'From: sender@example.test\r\nTo: test@example.test\r\nSubject: Message %s\r\n\r\nText %s\r\n' $i $i \
        > "$dir/home/test/Maildir/new/$i.example"
done
chown -R dovecot:dovecot "$dir/home"
echo 'test:{PLAIN}secret' > "$dir/passwd"
sed "s#@DIR@#$dir#g" "$here/dovecot.conf" > "$dir/dovecot.conf"

dovecot -F -c "$dir/dovecot.conf" > "$dir/dovecot.out" 2>&1 &
echo $! >> "$dir/pids"
/usr/bin/python3 "$here/smtp.py" "$dir/mail" > "$dir/smtp.out" 2>&1 &
echo $! >> "$dir/pids"
dnsmasq --keep-in-foreground --no-resolv --no-hosts --listen-address=127.0.0.1 --bind-interfaces -p 53 \
    --mx-host=example.test,localhost,10 > "$dir/dnsmasq.out" 2>&1 &
echo $! >> "$dir/pids"
mono "$here/../../stubs/UsageLogReceiver/bin/Debug/net48/UsageLogReceiver.exe" 8089 "$dir/usagelog.txt" \
    > "$dir/receiver.out" 2>&1 &
echo $! >> "$dir/pids"

for port in 1110 1143 2525 25 53 8089; do
    for i in $(seq 50); do
        ss -ltn "sport = :$port" | grep -q LISTEN && break
        sleep 0.2
    done
    ss -ltn "sport = :$port" | grep -q LISTEN || { echo "nothing listens on port $port: see $dir/*.out" >&2; exit 1; }
done
for pid in $(cat "$dir/pids"); do
    kill -0 "$pid" 2>/dev/null || { echo "a host did not start (port taken?): see $dir/*.out" >&2; exit 1; }
done
echo "hosts started in $dir"
