#!/bin/bash
# Installs what this machine lacks, builds the program and its tests, and runs the tests under Xvfb.
set -e
cd "$(dirname "$0")"
export PATH="$PATH:/usr/sbin:/sbin"

need=""
command -v mono >/dev/null || need="$need mono-complete"
command -v xvfb-run >/dev/null || need="$need xvfb xauth"
[ -e /usr/share/i18n/locales/en_US ] || need="$need locales"
command -v gcc >/dev/null || need="$need gcc libc6-dev"
command -v cupsd >/dev/null || need="$need cups printer-driver-cups-pdf"
command -v pdftotext >/dev/null || need="$need poppler-utils"
if [ -n "$need" ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need
fi
# The program keeps bytes 0-255 in strings: it needs a single-byte locale.
locale -a | grep -qi '^en_US.iso88591$' || localedef -i en_US -f ISO-8859-1 en_US.ISO-8859-1

# The printer: CUPS with its PDF printer, whose pages land in ~/PDF.
# lpstat -r answers 0 either way, and a cupsd left defunct still matches pgrep: ask the scheduler.
running() { LC_ALL=C lpstat -r 2>/dev/null | grep -qx 'scheduler is running'; }
running || cupsd
for wait in $(seq 20); do running && break; sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -E
lpadmin -d PDF

dotnet build tests/Tests.vbproj
# Lets Mono's SerialPort open the door panel stand-in's pseudo-terminal.
gcc -shared -fPIC -o stubs/panel/ptymodem.so stubs/panel/ptymodem.c -ldl

export LANG=en_US.ISO-8859-1 MONO_IOMAP=all
xvfb-run -a -s "-screen 0 1400x900x24" \
    env LD_PRELOAD="$PWD/stubs/panel/ptymodem.so" mono "$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/bin/Debug/net48/Tests.dll -parallel none
