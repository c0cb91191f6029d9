-- FentaTec configuration (DB.mdb) as plain SQL, made into DB.mdb beside the exe by the build (see SAA.sql).
-- t_path row '1': conexion '1' is Access mode; an empty Direccion means SAA.mdb beside the exe.
CREATE TABLE t_path (ID TEXT COLLATE NOCASE, conexion TEXT COLLATE NOCASE, Direccion TEXT COLLATE NOCASE,
  Maquina TEXT COLLATE NOCASE, Fecha TEXT COLLATE NOCASE, ip TEXT COLLATE NOCASE, port TEXT COLLATE NOCASE,
  base TEXT COLLATE NOCASE, use1 TEXT COLLATE NOCASE, pass TEXT COLLATE NOCASE, MC TEXT COLLATE NOCASE,
  VersionKey TEXT COLLATE NOCASE);
CREATE TABLE t_kk (NombreMaquina TEXT COLLATE NOCASE, LlaveMaquina TEXT COLLATE NOCASE);
INSERT INTO t_path (ID, conexion, Direccion, Maquina, Fecha, ip, port, base, use1, pass, MC, VersionKey)
  VALUES ('1', '1', '', '', '', '', '', '', '', '', '', '');
