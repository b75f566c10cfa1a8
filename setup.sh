#!/usr/bin/env bash
# Installs from Debian's packages what the build, the tests and the program need here: Mono with
# Windows Forms and libgdiplus (mono-devel brings them and the facades the test host loads), and
# Xvfb with xauth for a display. Run as root; it installs only what is missing.
set -euo pipefail

packages=(mono-devel libgdiplus xvfb xauth)
missing=()
for package in "${packages[@]}"; do
  dpkg-query -W -f='${Status}' "$package" 2>/dev/null | grep -q "ok installed" || missing+=("$package")
done
if [ ${#missing[@]} -gt 0 ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends "${missing[@]}"
fi
