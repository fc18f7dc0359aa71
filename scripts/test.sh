#!/usr/bin/env bash
# Instala y arranca lo necesario, compila todo, pasa todas las pruebas y ejecuta el ejemplo de Fakes.
set -euo pipefail
cd "$(dirname "$0")/.."
source scripts/entorno.sh
trap parar_servidores EXIT
dotnet test CostePorCopias.slnx
dotnet run --project 001_AutoUpdaterDotNETFakes/example
