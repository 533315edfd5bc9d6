#!/usr/bin/env bash
# Installs what the program needs where it is missing (Mono, Xvfb, PostgreSQL, CUPS with cups-pdf),
# starts PostgreSQL and creates the program's role and databases (src/Database/setup.sql), and
# starts CUPS with the cups-pdf printer "PDF" as the default printer. Run as root.
# "bash services.sh test" also creates the tests' databases, whose names end in _test.
set -euo pipefail
cd "$(dirname "$0")"

if ! type -P mono xvfb-run xdotool cupsd pdftotext pg_ctlcluster > /dev/null || [ ! -e /usr/share/ppd/cups-pdf ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-devel libmono-system-windows-forms4.0-cil xvfb xauth xdotool \
        postgresql cups printer-driver-cups-pdf poppler-utils > /dev/null
fi

pg_ctlcluster 15 main status > /dev/null || pg_ctlcluster 15 main start
su postgres -c "PGOPTIONS='-c client_min_messages=warning' psql -q" < src/Database/setup.sql
if [ "${1:-}" = test ]; then
    su postgres -c "PGOPTIONS='-c client_min_messages=warning' psql -q -v suffix=_test" < src/Database/setup.sql
fi

pgrep -x cupsd > /dev/null || cupsd
until lpstat -r > /dev/null 2>&1; do sleep 1; done
lpstat -p PDF > /dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2> /dev/null
lpadmin -d PDF
