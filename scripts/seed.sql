-- Datos de ejemplo para el comando de arranque del README.
-- Empresa 1001 activa, 1002 desactivada. Las impresoras 127.0.0.11-15 las sirve stubs/printers;
-- en 127.0.0.16 no escucha nada; la 7 está desactivada.
REPLACE INTO cpc_empresas (id_empresa_emp, nombre_emp, cif_emp, actv_emp) VALUES
    (1001, 'Copias Demo S.L.', 'B00000001', 1),
    (1002, 'Empresa de Baja S.A.', 'A00000002', 0);

REPLACE INTO cpc_ip_empresas (id_ip_iemp, id_empresa_iemp, ip_iemp, actv_iemp) VALUES
    (1, 1001, '127.0.0.11', 1),
    (2, 1001, '127.0.0.12', 1),
    (3, 1001, '127.0.0.13', 1),
    (4, 1001, '127.0.0.14', 1),
    (5, 1001, '127.0.0.15', 1),
    (6, 1001, '127.0.0.16', 1),
    (7, 1001, '127.0.0.11', 0);
