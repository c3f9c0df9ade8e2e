#!/usr/bin/env bash
# Starts the program on this machine: builds it and the SQL Server stand-in, starts the stand-in on
# 127.0.0.1 (database in ~/.norvinor/crm.db), then runs the program under Mono (under Xvfb when there is no display).
set -e
cd "$(dirname "$0")"
export MONO_IOMAP=all LANG=es_ES.UTF-8
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete xvfb >/dev/null
fi
command -v dovecot >/dev/null && /usr/bin/python3 -c 'import aiosmtpd' 2>/dev/null ||
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq python3-aiosmtpd dovecot-imapd >/dev/null
# Printer: Debian's CUPS with its cups-pdf queue PDF as the default printer when the machine has none (the PDFs go to
# ~/PDF of the user printing, /root/PDF under root). One cupsd serves the machine; it is started when none runs.
[ -x /usr/sbin/cupsd ] && [ -e /usr/lib/cups/backend/cups-pdf ] ||
  { apt-get update -qq; DEBIAN_FRONTEND=noninteractive apt-get install -y -qq cups printer-driver-cups-pdf >/dev/null; }
LC_ALL=C lpstat -r 2>/dev/null | grep -q 'is running' || { /usr/sbin/cupsd; for i in $(seq 10); do LC_ALL=C lpstat -r 2>/dev/null | grep -q 'is running' && break; sleep 1; done; }
LC_ALL=C lpstat -d 2>/dev/null | grep -q '^system default destination' ||
  { lpstat -p PDF >/dev/null 2>&1 || /usr/sbin/lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E 2>/dev/null; /usr/sbin/lpadmin -d PDF; }
dotnet build src/NorviNorCRM.vbproj -c Release -v q -nologo
dotnet build stubs/SqlServer/SqlServerStandIn.vbproj -c Release -v q -nologo
PORT=${NORVINOR_SQL_PORT:-14330}
mkdir -p ~/.norvinor
dotnet stubs/SqlServer/bin/Release/net10.0/SqlServerStandIn.dll --port "$PORT" --db ~/.norvinor/crm.db \
  --init src/Database/schema.sql --init src/Database/data.sql > ~/.norvinor/sql.log 2>&1 &
SQLPID=$!
# Mail and SMS on this machine: SMTP (aiosmtpd) on 2525 and IMAP (dovecot, any user, password x) on 1143
# share one Maildir; the SMS gateway stand-in on 18090 keeps ~/.norvinor/sms.jsonl. Under root the mail
# side runs as user dovecot (dovecot serves no mail as root).
M=~/.norvinor; mkdir -p $M/imap
if [ "$(id -u)" = 0 ]; then U=dovecot; L=dovenull; MD=/var/tmp/norvinor-mail; RUN="runuser -u dovecot --"; else U=$(id -un); L=$U; MD=$M/mail; RUN=; fi
mkdir -p $MD/new $MD/cur $MD/tmp && chown -R $U $MD
$RUN /usr/bin/python3 -m aiosmtpd -n -l 127.0.0.1:2525 -c aiosmtpd.handlers.Mailbox $MD > $M/smtp.log 2>&1 &
SMTPPID=$!
dotnet build stubs/SmsGateway/SmsGatewayStandIn.vbproj -c Release -v q -nologo
dotnet stubs/SmsGateway/bin/Release/net10.0/SmsGatewayStandIn.dll --port 18090 --store $M/sms.jsonl > $M/sms.log 2>&1 &
SMSPID=$!
# PBX stand-in: AMI on 127.0.0.1:5038 (user admin, secret admin, queue 600), phones on 127.0.0.1:5039 (stubs/README.md)
dotnet build stubs/Asterisk/AsteriskStandIn.vbproj -c Release -v q -nologo
mono stubs/Asterisk/bin/Release/net48/AsteriskStandIn.exe --port 5038 --phones 5039 --user admin --secret admin --queue 600 < /dev/null > $M/pbx.log 2>&1 &
PBXPID=$!
cat > $M/imap/dovecot.conf <<EOF2
protocols = imap
listen = 127.0.0.1
base_dir = $M/imap/run
state_dir = $M/imap/state
log_path = $M/imap/dovecot.log
ssl = no
disable_plaintext_auth = no
mail_location = maildir:$MD
default_internal_user = $U
default_login_user = $L
first_valid_uid = 0
passdb {
  driver = static
  args = password=x
}
userdb {
  driver = static
  args = uid=$(id -u $U) gid=$(id -g $U) home=$MD
}
service imap-login {
  inet_listener imap {
    address = 127.0.0.1
    port = 1143
  }
  inet_listener imaps {
    port = 0
  }
}
EOF2
dovecot -c $M/imap/dovecot.conf
export NORVINOR_IMAP=127.0.0.1:1143
trap 'kill $SQLPID $SMTPPID $SMSPID $PBXPID 2>/dev/null; dovecot -c $M/imap/dovecot.conf stop 2>/dev/null' EXIT
for i in $(seq 60); do grep -q listening ~/.norvinor/sql.log && break; sleep 1; done
cd src/bin/Release/net48
# Configuración › Salir restarts the program as a new process of this exe: the stand-ins (and xvfb-run's display) stay until it ends too
RUN='mono NorviNorCRM.exe; while pgrep -f "$PWD/NorviNorCRM.exe" >/dev/null; do sleep 2; done'
if [ -n "${DISPLAY:-}" ]; then bash -c "$RUN"; else xvfb-run -a bash -c "$RUN"; fi
