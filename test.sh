#!/usr/bin/env bash
# Builds every project that compiles and runs every test project under Mono and Xvfb.
# Last line: "N passed, N failed".
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all LANG=es_MX.UTF-8 DOTNET_CLI_UI_LANGUAGE=en
PROJECTS="
stubs/XPExplorerBar/XPExplorerBar.vbproj
stubs/Stimulsoft/Stimulsoft.vbproj
stubs/Excel/Excel.vbproj
stubs/PAC/PAC.csproj
stubs/SqlServer/SqlServer.csproj
003_TimbradoCFDIInvoiceWEB/src/TimbradoCFDIInvoiceWEB.vbproj
stubs/QRCode/QRCode.csproj
stubs/ReportViewer/ReportViewer.csproj
002_DllTimbreCFDI/src/DllTimbreCFDI.csproj
005_SynoNorCOM/src/SynoNorCOM.csproj
004_TimbradoCFDI/src/TimbradoCFDI.vbproj
"
TESTS="
001_FentaTec/tests/FentaTec.Tests.vbproj
002_DllTimbreCFDI/tests/DllTimbreCFDI.Tests.csproj
005_SynoNorCOM/tests/SynoNorCOM.Tests.csproj
004_TimbradoCFDI/tests/TimbradoCFDI.Tests.vbproj
"
XUNIT=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
passed=0; failed=0; buildfail=0
for p in $PROJECTS $TESTS; do
  echo "== build $p"
  dotnet build "$p" -nologo -v q -clp:ErrorsOnly || buildfail=$((buildfail+1))
done
# The stamping provider's stand-in (README, stubs/PAC) for the tests that stamp, with a fresh data folder; it is
# also the proxy through which the programs reach www.sat.gob.mx.
pacdatos=$(mktemp -d)
mono stubs/PAC/bin/Debug/net48/PAC.exe 8090 "$pacdatos" usuario contrasena > "$pacdatos/pac.log" 2>&1 &
pac=$!
for i in $(seq 100); do
  grep -q "PAC de pruebas" "$pacdatos/pac.log" && break
  kill -0 $pac 2>/dev/null || { echo "stubs/PAC did not start:"; cat "$pacdatos/pac.log"; break; }; sleep 0.2
done
export http_proxy=http://127.0.0.1:8090
# The SQL Server stand-in (README, stubs/SqlServer) for 001's SQL Server mode tests, with a fresh data folder.
sqldatos=$(mktemp -d)
mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe 14330 "$sqldatos" sa Secreto1 > "$sqldatos/sqlserver.log" 2>&1 &
sqlserver=$!
for i in $(seq 100); do
  grep -q "SQL Server stand-in" "$sqldatos/sqlserver.log" && break
  kill -0 $sqlserver 2>/dev/null || { echo "stubs/SqlServer did not start:"; cat "$sqldatos/sqlserver.log"; break; }; sleep 0.2
done
# Printing goes to CUPS, a queue per printer (README, Start): cupsd is started when it is not running, and each printer
# that the tests' data names gets a cups-pdf queue that writes PDFs into /tmp/fentatec-pdf (cups-pdf's instance
# "fentatec"); POS58 is the default, on which a terminal without printers of its own (the tests' CAJA1) prints.
S=""; [ "$(id -u)" -ne 0 ] && S="sudo -n"
if command -v cupsd >/dev/null; then
  if ! LC_ALL=C lpstat -r 2>/dev/null | grep -q "scheduler is running"; then
    $S cupsd
    for i in $(seq 50); do LC_ALL=C lpstat -r 2>/dev/null | grep -q "scheduler is running" && break; sleep 0.2; done
  fi
  echo "Out /tmp/fentatec-pdf" | $S tee /etc/cups/cups-pdf-fentatec.conf >/dev/null
  for q in POS58 Laser Etiquetas Credenciales; do
    msg=$($S lpadmin -p $q -E -v cups-pdf:/fentatec -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>&1) || echo "CUPS queue $q: $msg"
  done
  $S lpadmin -d POS58 || echo "CUPS: no default printer"
else
  echo "CUPS is not installed: the tests that print will fail"
fi
for t in $TESTS; do
  dll=$(dirname "$t")/bin/Debug/net48/$(basename "${t%.*}").dll
  echo "== test $dll"
  # a copy of the runner beside the tests makes Application.StartupPath their folder; -noreset: an Xvfb that
  # resets when its last client leaves refuses a connection made meanwhile ("Could not open display")
  runner=$(dirname "$dll")/xunit.console.exe; [ -f "$runner" ] || runner=$XUNIT
  # Now and then Mono dies in native code ("Native Crash Reporting": a double free in libgdiplus' fonts on the
  # finalizer thread, or the heap that it left corrupt, seen in fontconfig and SQLite), and its crash report may
  # then hang until the timeout kills it: such a run is made once more, and only the second one counts.
  for attempt in 1 2; do
    start=$SECONDS
    log=$(mktemp)
    timeout -k 30 900 xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" mono "$runner" "$dll" -parallel none 2>&1 | tee "$log"
    rc=${PIPESTATUS[0]}
    line=$(grep -E "Total: [0-9]+" "$log" | tail -1)
    crashed=$(grep -c "Native Crash Reporting" "$log"); rm -f "$log"
    echo "== $(basename "$dll"): $((SECONDS-start)) s"
    [ "$attempt" -eq 1 ] && [ "$crashed" -gt 0 ] || break
    echo "== $(basename "$dll"): Mono died in native code (exit code $rc); run again"
  done
  # A runner that dies, hangs or ends without its summary line counts as one failure.
  if [ -z "$line" ]; then
    echo "== $(basename "$dll"): the runner ended without its summary (exit code $rc); counted as 1 failed"
    failed=$((failed+1)); continue
  fi
  tot=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
  err=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
  fl=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
  sk=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
  passed=$((passed+tot-err-fl-sk)); failed=$((failed+err+fl))
  if [ "$rc" -ne 0 ] && [ $((err+fl)) -eq 0 ]; then
    echo "== $(basename "$dll"): the runner failed after its summary (exit code $rc); counted as 1 failed"
    failed=$((failed+1))
  fi
done
kill $pac 2>/dev/null; wait $pac 2>/dev/null; rm -rf "$pacdatos"
kill $sqlserver 2>/dev/null; wait $sqlserver 2>/dev/null; rm -rf "$sqldatos"
failed=$((failed+buildfail))
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
