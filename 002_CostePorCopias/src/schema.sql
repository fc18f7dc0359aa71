-- Tablas que usa CostePorCopias: las columnas son las que nombran sus consultas.
CREATE TABLE IF NOT EXISTS cpc_empresas (
    id_empresa_emp INT PRIMARY KEY,
    nombre_emp VARCHAR(255),
    cif_emp VARCHAR(50),
    actv_emp TINYINT
);

CREATE TABLE IF NOT EXISTS cpc_ip_empresas (
    id_ip_iemp INT PRIMARY KEY,
    id_empresa_iemp INT,
    ip_iemp VARCHAR(50),
    actv_iemp TINYINT
);

CREATE TABLE IF NOT EXISTS cpc_registros (
    id_empresa_reg INT,
    id_ip_maquina_reg INT,
    id_maquina_reg VARCHAR(255),
    modelo_maquina_reg VARCHAR(255),
    toner_cian_reg INT,
    toner_magenta_reg INT,
    toner_amarillo_reg INT,
    toner_negro_reg INT,
    total_copias_color_reg INT,
    total_copias_byn_reg INT,
    total_copias_reg INT,
    estado_reg TEXT,
    fecha_reg DATETIME
);
