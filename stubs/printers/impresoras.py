#!/usr/bin/env python3
"""Stand-in for the company's printers, which are devices: a small web server that serves each
printer's pages as text/html on its own loopback address, port 80. Each page is built from the
XPaths that Datos.vb reads, so every element the program looks for stands where it looks, and
every click leads to the page that the next lookup expects. Toner bars, counters and status texts
are this stand-in's own sample values.

    python3 stubs/printers/impresoras.py      (as root: port 80)
"""
import html
import re
import threading
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

VOID = {"img", "input"}


class Nodo:
    def __init__(self, tag):
        self.tag, self.attrs, self.texto, self.hijos = tag, {}, "", []

    def html(self):
        attrs = "".join(f' {k}="{html.escape(v)}"' for k, v in self.attrs.items())
        if self.tag in VOID:
            return f"<{self.tag}{attrs}>"
        dentro = html.escape(self.texto) + "".join(h.html() for h in self.hijos)
        return f"<{self.tag}{attrs}>{dentro}</{self.tag}>"


def pagina(*elementos):
    """Builds a page from (xpath, text, attributes) triples: each step tag[i] makes sure the parent
    has i children of that tag (the ones before it stay empty); a step with no index is tag[1]."""
    raiz = Nodo("html")
    for xpath, texto, attrs in elementos:
        nodo = raiz
        for paso in xpath.split("/")[2:]:
            tag, _, i = re.fullmatch(r"(\w+)(\[(\d+)\])?", paso).groups()
            iguales = [h for h in nodo.hijos if h.tag == tag]
            while len(iguales) < int(i or 1):
                iguales.append(Nodo(tag))
                nodo.hijos.append(iguales[-1])
            nodo = iguales[int(i or 1) - 1]
        nodo.texto = texto or nodo.texto
        nodo.attrs.update(attrs or {})
    cuerpo = raiz.html().replace("<html>", '<html><head><meta charset="utf-8"><title>Web Image Monitor</title></head>', 1)
    return "<!DOCTYPE html>" + cuerpo


def e(xpath, texto="", **attrs):
    return (xpath, texto, attrs)


# A 1x1 image, so that the browser lays each toner bar out at its width attribute.
PIXEL = "data:image/gif;base64,R0lGODlhAQABAIAAAP///wAAACH5BAEAAAAALAAAAAABAAEAAAICRAEAOw=="


def ir(url):
    return {"onclick": f"location.href='{url}'"}


CONFIG = "/web/guest/es/websys/websys/status/configuration.cgi"
ESTADO = "/web/guest/es/websys/webArch/getStatus.cgi"
CONTADOR = "/web/guest/es/websys/status/getUnificationCounter.cgi"
TONER = "/web/guest/es/websys/status/getStatus.cgi"

# Layouts 1 and 3: the content sits in the 4th cell of the page table; layouts 2 and 4: in the 3rd.
T4 = "/html/body/table/tbody/tr/td[4]"
T3 = "/html/body/table/tbody/tr/td[3]"
MAQUINA = "/table[3]/tbody/tr/td[2]/table/tbody/tr/td/table[2]/tbody/tr[2]/td/table/tbody"


def maquina(celda, modelo, serie):
    return [e(celda + MAQUINA + "/tr[1]/td[3]", "Modelo"), e(celda + MAQUINA + "/tr[1]/td[4]", modelo),
            e(celda + MAQUINA + "/tr[2]/td[3]", "Nº de serie"), e(celda + MAQUINA + "/tr[2]/td[4]", serie)]


def contadores(celda, tablas):
    """tablas: {n: [values of its rows]} under celda/table[3]/tbody/tr/td[2]/table[n]."""
    return [e(f"{celda}/table[3]/tbody/tr/td[2]/table[{n}]/tbody/tr[{fila}]/td[4]", str(valor))
            for n, valores in tablas.items() for fila, valor in enumerate(valores, 1)]


# --- Ricoh, layout 1 (tables; toner bars as image widths out of 162) ---
PESTANAS_1 = [e(T4 + "/table[2]/tbody/tr[1]/td[3]/a", "Estado", href=TONER),
              e(T4 + "/table[2]/tbody/tr[1]/td[7]/a", "Contador", href=CONTADOR)]
FORM_1 = T4 + "/table[3]/tbody/tr/td[2]/form"
BARRAS_1 = FORM_1 + "/table[3]/tbody/tr/td/table[2]/tbody/tr/td/table/tbody"


def toner_1(*barras):
    return pagina(*PESTANAS_1,
                  e(FORM_1 + "/table[2]/tbody/tr/td/table[2]/tbody/tr[2]/td[2]/table/tbody/tr/td[2]/textarea", "Lista"),
                  *[e(f"{BARRAS_1}/tr[{fila}]/td[3]/table/tbody/tr/td/img", src=PIXEL, alt=color, width=str(ancho))
                    for fila, color, ancho in barras])


RICOH_1 = {
    CONFIG: pagina(*PESTANAS_1, *maquina(T4, "Aficio MP C3501", "V1234500001")),
    TONER: toner_1((2, "K", 162), (6, "C", 81), (10, "M", 100), (14, "Y", 40)),
    CONTADOR: pagina(*PESTANAS_1, *contadores(T4, {1: [3371], 3: [1000, 100, 10, 5], 5: [2000, 200, 20, 6], 7: [30]})),
}
# The same printer with a toner page that shows the cyan bar but not the magenta and yellow ones.
RICOH_1_SOLO_CIAN = {**RICOH_1, TONER: toner_1((2, "K", 162), (6, "C", 81))}

# --- Ricoh, layout 2 (black and white; black toner and status as text on a div page) ---
PESTANA_ESTADO = T3 + "/table[2]/tbody/tr/td[2]/table[1]/tbody/tr/td/table/tbody/tr[1]/td/table/tbody/tr/td/a"
DIVS_2 = "/html/body/div[1]/div[2]/div[1]" + "/div" * 10 + "/div[2]/div[1]/div[2]"
RICOH_2 = {
    CONFIG: pagina(e(PESTANA_ESTADO, "Estado", href=ESTADO), *maquina(T3, "Aficio MP 301", "W2345600002")),
    ESTADO: pagina(e(DIVS_2 + "/dl[1]/dd", "Disponible"), e(DIVS_2 + "/dl[2]/dd", "Estado OK"),
                   e("/html/body/div[1]/div[2]/div[2]/div[1]/ul/li[1]/div/a", href="javascript:void(0)"),
                   e("/html/body/div[1]/div[2]/div[2]/div[1]/ul/li[1]/div/a/span[2]", "Contadores"),
                   e("/html/body/div[1]/div[2]/div[2]/div[1]/ul/li[1]/ul/li[3]/a", "Contador", href=CONTADOR)),
    CONTADOR: pagina(e(PESTANA_ESTADO, "Estado", href=ESTADO), *contadores(T3, {1: [4040], 3: [1500], 5: [2500], 7: [40]})),
}

# --- Ricoh, layout 3 (black and white; tabs are cells that the program clicks) ---
PESTANAS_3 = [e(T4 + "/table[2]/tbody/tr[1]/td[5]", "Configuración", **ir(CONFIG)),
              e(T4 + "/table[2]/tbody/tr[1]/td[3]", "Estado", **ir(TONER)),
              e(T4 + "/table[2]/tbody/tr[1]/td[7]", "Contador", **ir(CONTADOR))]
FORM_3 = T4 + "/table[3]/tbody/tr/td[2]/form"
RICOH_3 = {
    CONFIG: pagina(*PESTANAS_3, *maquina(T4, "Aficio MP 161", "K3456700003")),
    TONER: pagina(*PESTANAS_3,
                  e(FORM_3 + "/table[3]/tbody/tr/td/table[2]/tbody/tr/td/table/tbody/tr[2]/td[3]", "Casi vacío"),
                  e(FORM_3 + "/table[2]/tbody/tr/td/table[2]/tbody/tr/td[2]/table/tbody/tr/td[2]/textarea", "Atasco de papel")),
    CONTADOR: pagina(*PESTANAS_3, e(T4 + "/table[3]/tbody/tr/td[2]/table[1]/tbody/tr/td[4]", "12345")),
}

# --- Ricoh, layout 4 (status and toner on a div page loaded by URL) ---
S4 = "/html/body/div[1]/div[2]"
RICOH_4 = {
    CONFIG: pagina(e(PESTANA_ESTADO, "Estado", href=ESTADO), *maquina(T3, "MP C5503", "G4567800004")),
    ESTADO: pagina(e(S4 + "/ul[2]/li[1]/ul[1]/li[1]/div[1]/dl[1]/dt[1]", "Impresora"),
                   e(S4 + "/ul[2]/li[1]/ul[1]/li[1]/div[1]/dl[1]/dd[1]", "Preparado"),
                   *[e(f"{S4}/ul[3]/li[1]/ul[1]/li[{li}]/div[1]/dl[1]/dd[1]/div[2]/img[1]", src=PIXEL, alt=color,
                       width=str(ancho))
                     for li, color, ancho in [(2, "K", 162), (3, "C", 130), (4, "M", 81), (5, "Y", 20)]]),
    CONTADOR: pagina(e(PESTANA_ESTADO, "Estado", href=ESTADO),
                     *contadores(T3, {1: [2487], 3: [800, 300, 30, 3], 5: [900, 400, 40, 4], 7: [10]})),
}

# --- Konica (a public-user login, then a menu of device pages) ---
def konica(*contenido):
    return pagina(e("/html/body/div[1]/div[1]/div[1]/div", "bizhub C258"),
                  e("/html/body/div[1]/div[1]/div[2]/div[2]/div[1]", "Lista para imprimir"),
                  e("/html/body/div[1]/div[1]/div[2]/div[2]/div[2]", "Tóner bajo"),
                  e("/html/body/div[1]/div[3]/div[6]/a", "Dispositivo", href="/m_s_info.html"),
                  e("/html/body/div[1]/div[3]/div[7]/a", "Consumibles", href="/m_s_toner.html"),
                  e("/html/body/div[1]/div[3]/div[8]/a", "Contador", href="/m_s_counter.html"),
                  *contenido)


KONICA = {
    "/m_s_dev.html": pagina(e("/html/body/div[1]/div/div/input", type="button", value="Iniciar sesión",
                              **ir("/m_s_login.html"))),
    "/m_s_login.html": pagina(e("/html/body/div[1]/form[2]/div[2]/dl[1]/dt", "Usuario público"),
                              e("/html/body/div[1]/form[2]/div[2]/div/input[1]", type="button", value="Aceptar",
                                **ir("/m_s_info.html"))),
    "/m_s_info.html": konica(e("/html/body/div[1]/div[4]/dl[1]/dt[5]", "Nº de serie"),
                             e("/html/body/div[1]/div[4]/dl[1]/dd[5]", "A7PU021012345")),
    "/m_s_toner.html": konica(*[e(f"/html/body/div[1]/div[4]/table/tbody/tr[{fila}]/td[2]/table", alt=color,
                                  width=ancho) for fila, color, ancho in
                                [(2, "C", "75%"), (3, "M", "60%"), (4, "Y", "45%"), (5, "K", "90%")]]),
    "/m_s_counter.html": konica(e("/html/body/div[1]/div[4]/table[1]/tbody/tr[2]/td[2]", "1809"),
                                e("/html/body/div[1]/div[4]/table[2]/tbody/tr[2]/td[2]", "120"),
                                e("/html/body/div[1]/div[4]/table[2]/tbody/tr[2]/td[3]", "340"),
                                e("/html/body/div[1]/div[4]/table[3]/tbody/tr[2]/td[2]", "560"),
                                e("/html/body/div[1]/div[4]/table[3]/tbody/tr[2]/td[3]", "780"),
                                e("/html/body/div[1]/div[4]/table[4]/tbody/tr[2]/td[3]", "9")),
}

# --- A Ricoh of a model the program does not know (the third model lookup finds it) ---
DESCONOCIDA = {
    CONFIG: pagina(e("/html/body/div[1]/div[2]" + "/div[1]" * 15 + "/dl[1]/dd[1]", "IM C3000")),
}

IMPRESORAS = {
    "127.0.0.11": RICOH_1,
    "127.0.0.12": RICOH_2,
    "127.0.0.13": RICOH_3,
    "127.0.0.14": RICOH_4,
    "127.0.0.15": KONICA,
    "127.0.0.17": RICOH_1_SOLO_CIAN,
    "127.0.0.18": DESCONOCIDA,
}


class Impresora(BaseHTTPRequestHandler):
    def do_GET(self):
        paginas = IMPRESORAS[self.server.server_address[0]]
        cuerpo = paginas.get(self.path.split("?")[0])
        if cuerpo is None:
            self.send_error(404)
            return
        datos = cuerpo.encode("utf-8")
        self.send_response(200)
        self.send_header("Content-Type", "text/html; charset=utf-8")
        self.send_header("Content-Length", str(len(datos)))
        self.end_headers()
        self.wfile.write(datos)

    def log_message(self, formato, *args):
        pass


if __name__ == "__main__":
    servidores = [ThreadingHTTPServer((ip, 80), Impresora) for ip in IMPRESORAS]
    for servidor in servidores[1:]:
        threading.Thread(target=servidor.serve_forever, daemon=True).start()
    print("Impresoras escuchando en " + ", ".join(IMPRESORAS), flush=True)
    servidores[0].serve_forever()
