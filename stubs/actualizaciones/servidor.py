#!/usr/bin/env python3
"""Stand-in for the update server: serves version.txt and actualizacion.zip over http on a loopback
address. The zip is made here, in memory, and holds one text file naming the version.

    python3 stubs/actualizaciones/servidor.py VERSION [ADDRESS] [PORT]   (default 127.0.0.1 8090)
"""
import io
import sys
import zipfile
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

version = sys.argv[1]
direccion = sys.argv[2] if len(sys.argv) > 2 else "127.0.0.1"
puerto = int(sys.argv[3]) if len(sys.argv) > 3 else 8090

zip_en_memoria = io.BytesIO()
with zipfile.ZipFile(zip_en_memoria, "w") as archivo:
    archivo.writestr("LEEME.txt", f"CostePorCopias {version}\n")
FICHEROS = {"/version.txt": (version + "\n").encode(), "/actualizacion.zip": zip_en_memoria.getvalue()}


class Actualizaciones(BaseHTTPRequestHandler):
    def do_GET(self):
        datos = FICHEROS.get(self.path)
        if datos is None:
            self.send_error(404)
            return
        self.send_response(200)
        self.send_header("Content-Length", str(len(datos)))
        self.end_headers()
        self.wfile.write(datos)

    def log_message(self, formato, *args):
        pass


servidor = ThreadingHTTPServer((direccion, puerto), Actualizaciones)
print(f"Versión {version} servida en http://{direccion}:{puerto}", flush=True)
servidor.serve_forever()
