#!/usr/bin/env bash
# Arranca CostePorCopias contra la base de datos local, las impresoras y el servidor de
# actualizaciones de stubs/. La carpeta de trabajo es .ejecucion/ (allí queda su config.txt).
set -euo pipefail
cd "$(dirname "$0")/.."
source scripts/entorno.sh
trap parar_servidores EXIT
mkdir -p .ejecucion
dotnet build 002_CostePorCopias/src > .ejecucion/build.log || { cat .ejecucion/build.log; exit 1; }
cd .ejecucion
dotnet ../002_CostePorCopias/src/bin/Debug/net10.0/CostePorCopias.dll
