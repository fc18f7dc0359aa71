# Prepara esta máquina para CostePorCopias: se carga con "source scripts/entorno.sh" desde la raíz.
# Instala y arranca MariaDB, Chromium y chromedriver (paquetes de Debian), crea la base de datos con
# schema.sql y los datos de ejemplo, arranca los servidores de stubs/ y exporta los ajustes.
export PATH="$PATH:/usr/sbin:/sbin"
RAIZ="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"

if ! command -v mariadbd >/dev/null || ! command -v chromedriver >/dev/null || ! command -v chromium >/dev/null; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y mariadb-server chromium chromium-driver python3
fi

# Sin systemd: el script de init de Debian arranca MariaDB.
mariadb-admin ping >/dev/null 2>&1 || service mariadb start
for _ in $(seq 30); do mariadb-admin ping >/dev/null 2>&1 && break; sleep 1; done

mariadb <<'SQL'
CREATE DATABASE IF NOT EXISTS costecopias;
CREATE USER IF NOT EXISTS 'costecopias'@'localhost' IDENTIFIED BY 'costecopias';
CREATE USER IF NOT EXISTS 'costecopias'@'127.0.0.1' IDENTIFIED BY 'costecopias';
GRANT ALL ON costecopias.* TO 'costecopias'@'localhost';
GRANT ALL ON costecopias.* TO 'costecopias'@'127.0.0.1';
SQL
mariadb costecopias < "$RAIZ/002_CostePorCopias/src/schema.sql"
mariadb costecopias < "$RAIZ/scripts/seed.sql"

export COSTECOPIAS_DB="Server=127.0.0.1;Port=3306;Uid=costecopias;Pwd=costecopias;Database=costecopias;SslMode=Disabled"
export COSTECOPIAS_ACTUALIZACIONES="http://127.0.0.1:8090"
export SE_OFFLINE=true
export PATH="$RAIZ/stubs/bin:$PATH"
export DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1

# Servidores de stubs/: las impresoras (127.0.0.11-15, .17 y .18, puerto 80) y las actualizaciones.
pkill -f "stubs/printers/impresoras.py" 2>/dev/null || true
pkill -f "stubs/actualizaciones/servidor.py" 2>/dev/null || true
python3 "$RAIZ/stubs/printers/impresoras.py" &
PID_IMPRESORAS=$!
python3 "$RAIZ/stubs/actualizaciones/servidor.py" "${COSTECOPIAS_VERSION_SERVIDA:-1.0.9}" 127.0.0.1 8090 &
PID_ACTUALIZACIONES=$!
parar_servidores() { kill "$PID_IMPRESORAS" "$PID_ACTUALIZACIONES" 2>/dev/null || true; }
for _ in $(seq 50); do
    (exec 3<>/dev/tcp/127.0.0.11/80 && exec 3<>/dev/tcp/127.0.0.1/8090) 2>/dev/null && break
    sleep 0.2
done
