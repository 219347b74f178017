#!/bin/bash
# Compila el programa y sus pruebas y las ejecuta con Mono bajo Xvfb.
set -eo pipefail
cd "$(dirname "$0")"
dotnet build Gastos.Tests.vbproj -nologo -v q -clp:ErrorsOnly
paquetes=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
export MONO_IOMAP=all
set +e
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$paquetes/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" \
    bin/Debug/net48/Gastos.Tests.dll -noshadow -parallel none 2>&1 | tee resultado.txt
estado=${PIPESTATUS[0]}
set -e
# Línea de resumen "N passed, N failed" a partir del total de xunit
grep -oE "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+" resultado.txt | tail -1 |
    awk -F'[:,] *' '{ printf "%d passed, %d failed, %d skipped\n", $2-$4-$6-$8, $4+$6, $8 }'
rm -f resultado.txt
exit $estado
