#!/usr/bin/env bash
# Installs what is missing (Mono, Xvfb, the ja_JP.UTF-8 locale), builds, and runs the tests under
# Xvfb with a fresh HOME.
set -euo pipefail
cd "$(dirname "$0")/.."
need=()
command -v mono >/dev/null || need+=(mono-complete)
command -v xvfb-run >/dev/null || need+=(xvfb xauth)
[ -x /usr/sbin/locale-gen ] || need+=(locales)
if [ ${#need[@]} -gt 0 ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends "${need[@]}" >/dev/null
fi
if ! locale -a | grep -qx 'ja_JP.utf8'; then
  grep -qx 'ja_JP.UTF-8 UTF-8' /etc/locale.gen || echo 'ja_JP.UTF-8 UTF-8' >> /etc/locale.gen
  /usr/sbin/locale-gen >/dev/null
fi
dotnet build tests/TangoNet.Tests -c Release -nologo -v q
home=$(mktemp -d)
cd tests/TangoNet.Tests/bin/Release/net48
HOME="$home" LANG=ja_JP.UTF-8 MONO_IOMAP=all xvfb-run -a mono xunit.console.exe TangoNet.Tests.dll -parallel none
