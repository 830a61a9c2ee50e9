#!/usr/bin/env bash
# ./run.sh       installs what is missing, builds, starts the site and its stand-ins, and stays until Ctrl-C.
# ./run.sh test  the same in the background, then runs the tests, stops all it started and prints "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
TOP=$PWD
RUN=${RUN_DIR:-/tmp/helpdesk-run}
PORT=8080

missing=""
for package in mono-fastcgi-server4 nginx-light python3-aiosmtpd binutils-mingw-w64-x86-64 openssl ca-certificates-mono; do
  dpkg -s "$package" >/dev/null 2>&1 || missing="$missing $package"
done
if [ -n "$missing" ]; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null || exit 1
fi
dotnet build src/App.vbproj -nologo -v q || exit 1

rm -rf "$RUN" && mkdir -p "$RUN"/mail/{new,cur,tmp}
cat > "$RUN/nginx.conf" <<CONF
worker_processes 1;
daemon off;
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
  access_log off;
  client_body_temp_path $RUN/body;
  fastcgi_temp_path $RUN/fastcgi;
  proxy_temp_path $RUN/proxy;
  uwsgi_temp_path $RUN/uwsgi;
  scgi_temp_path $RUN/scgi;
  server {
    listen 127.0.0.1:$PORT;
    root $TOP/src;
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_param PATH_INFO "";
      fastcgi_pass 127.0.0.1:9000;
    }
  }
}
CONF

pids=()
stop() { kill "${pids[@]}" 2>/dev/null; wait "${pids[@]}" 2>/dev/null; }
trap stop EXIT
trap 'exit 130' INT TERM
# The SMTP stand-in takes mail only after STARTTLS, with a certificate for localhost made for this run and trusted by
# the site's Mono alone (a user store under $RUN), and AUTH with the mail account of the service's e-mail settings.
openssl req -x509 -newkey rsa:2048 -nodes -days 30 -subj /CN=localhost -addext subjectAltName=DNS:localhost \
  -keyout "$RUN/smtp-key.pem" -out "$RUN/smtp-cert.pem" >/dev/null 2>&1 || exit 1
XDG_CONFIG_HOME=$RUN/config cert-sync --quiet --user "$RUN/smtp-cert.pem" || exit 1
# aiosmtpd refuses lines over 1000 bytes, and Mono sends the page's one-line HTML body as it is: raise the limit.
# Mono's SmtpClient speaks TLS 1.0 alone, which Python's default context refuses: allow it.
/usr/bin/python3 -W ignore::DeprecationWarning -c '
import ssl, sys, xml.etree.ElementTree, aiosmtpd.smtp, aiosmtpd.main
aiosmtpd.smtp.SMTP.line_length_limit = 1 << 20
def tls10(purpose, make=ssl.create_default_context):
    context = make(purpose)
    context.minimum_version = ssl.TLSVersion.TLSv1
    context.set_ciphers("DEFAULT:@SECLEVEL=0")
    return context
ssl.create_default_context = tls10
mailbox = xml.etree.ElementTree.parse(sys.argv.pop(1)).find("EmailConfig")
aiosmtpd.smtp.login_always_fail = lambda mechanism, login, password: \
    (login, password) == (mailbox.findtext("EmailId").encode(), mailbox.findtext("PasswordText").encode())
aiosmtpd.main.main()' stubs/WsHelpDesk.xml -n -l 127.0.0.1:2525 --tlscert "$RUN/smtp-cert.pem" --tlskey "$RUN/smtp-key.pem" \
  -c aiosmtpd.handlers.Mailbox "$RUN/mail" >"$RUN/smtp.log" 2>&1 &
pids+=($!)
XDG_CONFIG_HOME=$RUN/config fastcgi-mono-server4 /applications=/:"$TOP/src" /socket=tcp:127.0.0.1:9000 >"$RUN/mono.log" 2>&1 &
pids+=($!)
nginx -c "$RUN/nginx.conf" &
pids+=($!)

SITE=http://127.0.0.1:$PORT
for _ in $(seq 60); do
  curl -sf -o /dev/null "$SITE/SignIn.ashx?LoginId=maker1" && break
  sleep 1
done

if [ "${1:-}" != test ]; then
  echo "Sign in as a maker:   $SITE/SignIn.ashx?LoginId=maker1"
  echo "Mail lands in:        $RUN/mail/new"
  echo "Ctrl-C stops the site."
  wait
  exit 0
fi

SITE_URL=$SITE MAIL_DIR=$RUN/mail dotnet test tests/Tests.vbproj --nologo 2>&1 | tee "$RUN/test.log"
status=${PIPESTATUS[0]}
summary=$(grep -E "(Passed|Failed)!" "$RUN/test.log" | tail -1)
passed=$(sed -n 's/.*Passed: *\([0-9]*\).*/\1/p' <<<"$summary")
failed=$(sed -n 's/.*Failed: *\([0-9]*\).*/\1/p' <<<"$summary")
echo "${passed:-0} passed, ${failed:-0} failed"
[ "$status" -eq 0 ] && [ -n "$summary" ]
