-- Example data for the database stand-in: a few articles with the fields that frmBuscarArticulo reads.
DROP TABLE IF EXISTS inventario;
CREATE TABLE inventario (
    inv_codigo     varchar(10) PRIMARY KEY,
    completo       varchar(80),
    uni_nombre     varchar(10),
    inv_precio     numeric(10, 2),
    inv_disponible numeric(10, 2),
    mar_nombre     varchar(30),
    mod_nombre     varchar(30),
    otr_nombre     varchar(30),
    col_nombre     varchar(20),
    tal_nombre     varchar(10)
);
INSERT INTO inventario VALUES
    ('A001', 'Camisa manga larga', 'UND', 25.50, 12, 'Norte', 'Clasica', 'Algodon', 'Blanco', 'M'),
    ('A002', 'Pantalon de vestir', 'UND', 40.00, 5, 'Norte', 'Recto', 'Lino', 'Negro', '32'),
    ('A003', 'Zapato de cuero', 'PAR', 65.90, 3, 'Andes', 'Oxford', 'Cuero', 'Cafe', '41'),
    ('A004', 'Calcetines', 'PAR', 3.75, 40, 'Sur', 'Basico', 'Algodon', 'Gris', 'U'),
    ('A005', 'Bufanda', 'UND', NULL, NULL, 'Sur', 'Basico', 'Lana', 'Rojo', 'U');
