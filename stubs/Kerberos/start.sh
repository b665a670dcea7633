#!/usr/bin/env bash
# Stand-in for the Windows sign-in (NT Authentication), which this machine lacks: a local Kerberos
# realm, MAIL.TEST, from Debian's krb5-kdc, krb5-admin-server and krb5-user. Given a folder, it creates
# the realm there when it is missing, with the user convert and the SQL Server stand-in's service
# principals, as SqlClient names them for the host 127.0.0.1\MAILMAX5 (MSSQLSvc/localhost:mailmax5)
# and for 127.0.0.1 (MSSQLSvc/localhost); then it starts the KDC on 127.0.0.1:60088, with its pid in
# FOLDER/krb5kdc.pid, and puts the user's ticket in FOLDER/ccache. Convert.exe then needs
# KRB5_CONFIG=<this folder>/krb5.conf and KRB5CCNAME=FOLDER/ccache.
# Usage: start.sh FOLDER
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
mkdir -p "$1"
cd "$1"
export KRB5_CONFIG="$here/krb5.conf" KRB5_KDC_PROFILE="$here/kdc.conf" KRB5CCNAME="$PWD/ccache"
if [ ! -f principal ]; then
  kdb5_util create -s -r MAIL.TEST -P "$(head -c 24 /dev/urandom | base64)" > /dev/null
  for principal in convert MSSQLSvc/localhost:mailmax5 MSSQLSvc/localhost; do
    kadmin.local -q "addprinc -clearpolicy -randkey $principal" > /dev/null
  done
  kadmin.local -q "ktadd -k convert.keytab convert" > /dev/null
fi
krb5kdc -n > /dev/null 2>&1 &
echo $! > krb5kdc.pid
# The KDC takes a moment before it answers.
for try in $(seq 50); do
  kinit -k -t convert.keytab convert 2> /dev/null && exit 0
  sleep 0.2
done
kinit -k -t convert.keytab convert
