#!/usr/bin/env bash
# Installs from Debian's packages what the build, the tests and the program need here: Mono with
# Windows Forms and libgdiplus (mono-devel brings them and the facades the test host loads), Xvfb
# with xauth for a display, and the printer's stand-in: CUPS with the CUPS-PDF virtual printer,
# started and made the default queue, PDF, which writes each printed job to ~/PDF. Run as root; it
# installs and adds only what is missing.
set -euo pipefail

packages=(mono-devel libgdiplus xvfb xauth cups printer-driver-cups-pdf)
missing=()
for package in "${packages[@]}"; do
  dpkg-query -W -f='${Status}' "$package" 2>/dev/null | grep -q "ok installed" || missing+=("$package")
done
if [ ${#missing[@]} -gt 0 ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends "${missing[@]}"
fi

pgrep -x cupsd >/dev/null || cupsd
for _ in $(seq 40); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -E 2>/dev/null
[ "$(lpstat -d 2>/dev/null)" = "system default destination: PDF" ] || lpadmin -d PDF
