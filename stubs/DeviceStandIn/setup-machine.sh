#!/usr/bin/env bash
# Machine settings for the device stand-in's Select.live hub (not part of the program): the hub's
# host name, which the program names, points at this machine, and the hub's certificate is made
# here by a local authority that this machine and Mono trust. The keys are made on each machine
# and never committed (tls/ is ignored). Safe to run again; needs root (CI runs as root).
#   bash stubs/DeviceStandIn/setup-machine.sh
set -euo pipefail
cd "$(dirname "$0")"
Host=devicehub.example

mkdir -p tls
if [ ! -f tls/devicehub.pfx ] || [ ! -f tls/authority.crt ]; then
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=Device stand-in test authority" \
        -addext "basicConstraints=critical,CA:TRUE" -addext "keyUsage=critical,keyCertSign,cRLSign" \
        -keyout tls/authority.key -out tls/authority.crt 2>/dev/null
    openssl req -newkey rsa:2048 -nodes -subj "/CN=$Host" -keyout tls/devicehub.key -out tls/devicehub.csr 2>/dev/null
    printf 'subjectAltName=DNS:%s\nextendedKeyUsage=serverAuth\n' "$Host" > tls/devicehub.ext
    openssl x509 -req -days 3650 -in tls/devicehub.csr -CA tls/authority.crt -CAkey tls/authority.key \
        -CAcreateserial -extfile tls/devicehub.ext -out tls/devicehub.crt 2>/dev/null
    # Without a password, and in the PKCS#12 ciphers Mono reads.
    openssl pkcs12 -export -passout pass: -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1 \
        -inkey tls/devicehub.key -in tls/devicehub.crt -out tls/devicehub.pfx
    rm -f tls/authority.key tls/authority.srl tls/devicehub.key tls/devicehub.csr tls/devicehub.ext
fi

# The authority joins the machine's trusted certificates, and Mono's store is synced with them.
if ! cmp -s tls/authority.crt /usr/local/share/ca-certificates/device-stand-in.crt; then
    cp tls/authority.crt /usr/local/share/ca-certificates/device-stand-in.crt
    update-ca-certificates >/dev/null 2>&1
fi
cert-sync --quiet /etc/ssl/certs/ca-certificates.crt

grep -q "[[:space:]]$Host\([[:space:]]\|\$\)" /etc/hosts || echo "127.0.0.1 $Host" >> /etc/hosts
