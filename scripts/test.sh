#!/usr/bin/env bash
# Instala y arranca lo necesario, compila todo y pasa todas las pruebas.
set -euo pipefail
cd "$(dirname "$0")/.."
source scripts/entorno.sh
trap parar_servidores EXIT
dotnet test CostePorCopias.slnx
