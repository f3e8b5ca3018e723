#!/bin/sh
# Sets up the stand-ins that FONT VIEWER needs on this machine (see README.md):
# - a printer: Debian's CUPS with the cups-pdf virtual printer, made the default printer;
#   printed pages land as PDF files in ~/PDF.
# - gdi32.dll's GetDeviceCaps: gdi32.c, built here and mapped for Mono in ~/.mono/config.
set -e
here=$(cd "$(dirname "$0")" && pwd)

pgrep -x cupsd >/dev/null || cupsd
until lpstat -r 2>/dev/null | grep -q 'is running'; do sleep 0.2; done
lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF

mkdir -p "$here/bin" "$HOME/.mono"
gcc -shared -fPIC -O2 -o "$here/bin/libgdi32.so" "$here/gdi32.c"
cat > "$HOME/.mono/config" <<END
<configuration>
  <dllmap dll="gdi32.dll" target="$here/bin/libgdi32.so" os="!windows" />
</configuration>
END
