-- The installation's local database: one row a product key (AppSettings.claveRegistro).
CREATE TABLE Instalacion (
    clave TEXT PRIMARY KEY,
    id_instalacion TEXT NOT NULL,
    tipo_licencia TEXT NOT NULL DEFAULT '0',
    empece_como BOOLEAN NOT NULL DEFAULT 0,
    fecha_caducidad DATETIME
);

-- The stored activations (Utilidades.RegOk); the cloud database keeps them in a table alike.
CREATE TABLE Registro (
    clave TEXT NOT NULL,
    nombre TEXT NOT NULL,
    codigo TEXT NOT NULL,
    numero TEXT,
    fecha_caducidad DATETIME
);
