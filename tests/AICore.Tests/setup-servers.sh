#!/usr/bin/env bash
# Prepares this machine for the servers that the update launcher and the log mail talk to: real
# FTP and SMTP servers from Debian's packages, run on this machine by the tests (ftpserver.py,
# smtpserver.py). The host names the code uses are pointed at this machine, and the mail server's
# certificate is made one that Mono trusts. Run as root; running it again changes nothing.
set -euo pipefail

need=""
/usr/bin/python3 -c "import pyftpdlib" 2>/dev/null || need="$need python3-pyftpdlib"
/usr/bin/python3 -c "import aiosmtpd" 2>/dev/null || need="$need python3-aiosmtpd"
command -v openssl >/dev/null || need="$need openssl"
command -v cert-sync >/dev/null || need="$need ca-certificates-mono"
if [ -n "$need" ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi

grep -q "ftp.updates.example" /etc/hosts || echo "127.0.0.1 ftp.updates.example smtp.gmail.com" >> /etc/hosts

mkdir -p /etc/ai-aide
if [ ! -f /etc/ai-aide/smtp.crt ]; then
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=smtp.gmail.com" \
        -addext "subjectAltName=DNS:smtp.gmail.com" \
        -keyout /etc/ai-aide/smtp.key -out /etc/ai-aide/smtp.crt 2>/dev/null
    cp /etc/ai-aide/smtp.crt /usr/local/share/ca-certificates/ai-aide-smtp.crt
    update-ca-certificates >/dev/null 2>&1
    cert-sync --quiet /etc/ssl/certs/ca-certificates.crt >/dev/null
fi
