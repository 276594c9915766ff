#!/usr/bin/env bash
# Makes the stand-in server's certificate for api.imgur.com once (bin/api.imgur.com.pem and .pfx, which
# the server finds beside its exe) and adds it to Mono's trust store of the user whose HOME is set
# (~/.config/.mono), so that the program's https upload, sent through http_proxy, is answered by the
# stand-in server.
set -e
cd "$(dirname "$0")/../../bin"
if [ ! -f api.imgur.com.pfx ]; then
  openssl req -x509 -newkey rsa:2048 -nodes -keyout api.imgur.com.key -out api.imgur.com.pem -days 3650 \
    -subj /CN=api.imgur.com -addext subjectAltName=DNS:api.imgur.com 2> /dev/null
  # PKCS#12 with the older ciphers: Mono reads no other
  openssl pkcs12 -export -out api.imgur.com.pfx -inkey api.imgur.com.key -in api.imgur.com.pem -passout pass: \
    -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1
fi
cert-sync --quiet --user api.imgur.com.pem
