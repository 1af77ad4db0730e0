#!/usr/bin/env bash
# Installs what the program, its stand-ins and its tests need (Debian's packages, as root), then builds them.
set -e
cd "$(dirname "$0")"
packages="mono-runtime libmono-system-windows-forms4.0-cil libmono-system-xml-linq4.0-cil mono-devel ca-certificates-mono xvfb curl gcc openssl procps fonts-liberation icewm"
if ! dpkg -s $packages > /dev/null 2>&1; then
    apt-get update -q
    DEBIAN_FRONTEND=noninteractive apt-get install -y -q --no-install-recommends $packages
fi
dotnet build tests -c Release
dotnet build stubs/site -c Release
