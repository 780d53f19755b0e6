# Sourced by start.sh and test.sh: the machine set-up the program runs in (shared/DESIGN.md).
export LANG=it_IT.UTF-8 MONO_IOMAP=all FONTCONFIG_FILE="$PWD/fonts.conf"
# CUPS with the cups-pdf printer "PDF" (each job becomes a PDF in ~/PDF).
if command -v cupsd >/dev/null; then
  pgrep -x cupsd >/dev/null || cupsd || true
  for i in 1 2 3 4 5 6 7 8 9 10; do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.5; done
  lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd || true
  lpstat -d 2>/dev/null | grep -q PDF || lpadmin -d PDF || true
fi
# Drive-letter paths resolve under the working folder. Mono maps "c:\x\y" to c:/x/y when it opens
# a file but not in File/Directory.Exists, which look for the literal name: a link under that
# name (once the file exists) lets both see the same file.
prepara_cartella() {
  # The "Sian web" items start the exe again by its path: Mono finds the stand-ins beside it.
  export MONO_PATH="$(cd "$1" && pwd)"
  mkdir -p "$1/c:/windows" "$1/c:/copiaole"
  [ -L "$1/c:\\windows\\83432121.dll" ] || [ ! -e "$1/c:/windows/83432121.dll" ] || ln -s "c:/windows/83432121.dll" "$1/c:\\windows\\83432121.dll"
  [ -L "$1/c:\\copiaole" ] || ln -s "c:/copiaole" "$1/c:\\copiaole"
}
# The hosts the program calls (FTP, update, IP and SIAN sites) point at this machine.
if [ -w /etc/hosts ]; then
  for h in ftp.oilmill-site.example ftp.softwarehouse.example www.aggiornamenti.example www.softwarehouse.example www.sian.it; do
    grep -qw "$h" /etc/hosts || echo "127.0.0.1 $h" >> /etc/hosts
  done
fi
# Without a display, run under Xvfb with a window manager (openbox) in the same session: Mono
# raises Form.Activated only under one.
xrun() {
  if [ -n "$DISPLAY" ]; then "$@"; else
    xvfb-run -a -s "-screen 0 1600x1000x24" bash -c 'openbox >/dev/null 2>&1 & wm=$!; sleep 1; "$@"; r=$?; kill $wm; exit $r' xrun "$@"
  fi
}
