# Brings up what the program talks to on this machine (sourced by stubs/start.sh and tests/run.sh):
# a display (Xvfb with the openbox window manager, which WinForms needs for its Activated events)
# when none is set, the CUPS printer (cups-pdf, jobs become PDFs in ~/PDF) and the instrument stand-in on a socat
# pty pair, with COMPORT8 pointing the program's MSComm port 8 at the near end. Stopped on exit.
top=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
pids=()
standins_down() { for p in "${pids[@]}"; do kill "$p" 2>/dev/null; done; }
trap standins_down EXIT
if [ -z "$DISPLAY" ]; then
  export DISPLAY=:$((100 + $$ % 100))
  Xvfb $DISPLAY -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 & pids+=($!)
  sleep 1; openbox >/dev/null 2>&1 & pids+=($!)
fi
cups_up() { LANG=C lpstat -r 2>/dev/null | grep -q "is running"; }   # lpstat -r exits 0 either way
cups_up || /usr/sbin/cupsd
for i in $(seq 100); do cups_up && lpstat -v PDF >/dev/null 2>&1 && break
  cups_up && lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E 2>/dev/null; sleep 0.2; done
lpadmin -d PDF
mkdir -p "$HOME/Desktop"   # Mono's file dialogs fall back to it when their last folder is gone, and stop on an error box if it is missing
tty=/tmp/velnovex-tty.$$
socat pty,raw,echo=0,link=$tty.0 pty,raw,echo=0,link=$tty.1 & pids+=($!)
for i in $(seq 50); do [ -e $tty.1 ] && break; sleep 0.1; done
# The instrument stand-in, started afresh (its stand back at rest) when tests/run.sh runs a class again.
instrument_up() {
  [ -n "$instrument" ] && kill "$instrument" && wait "$instrument" 2>/dev/null
  mono "$top/stubs/Instrument/bin/Debug/net48/Instrument.exe" $tty.1 ${INSTRUMENT_VERSION:-V801} 2>>/tmp/velnovex-instrument.log & instrument=$!; pids+=($!)
}
instrument_up
export COMPORT8=$tty.0 MONO_IOMAP=all
