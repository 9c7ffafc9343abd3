#!/usr/bin/env bash
# Installs and starts what BRITEREL needs on Debian (as root): Mono, Xvfb, MariaDB with the
# briterel database, and CUPS with the cups-pdf printer as the default printer.
set -euo pipefail
cd "$(dirname "$0")"
apt-get update -qq
DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete xvfb xauth mariadb-server cups cups-pdf > /dev/null
service mariadb start
service cups start
lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
mariadb < db/briterel.sql
