-- Stand-in for the maker's model database (host mysql.softhouse.example, database gdmodelo2,
-- user gdmodelo) that mSistema.Verifica_AtualizaoTabelas reads: a second database on the local
-- MariaDB. Load src/Banco/veltatia.sql into it first (the model tables), then this file (the
-- list of tables and their versions). A hosts entry points the host name at 127.0.0.1.
CREATE USER IF NOT EXISTS 'gdmodelo'@'%' IDENTIFIED BY 'YOUR_DB_PASSWORD';
CREATE USER IF NOT EXISTS 'gdmodelo'@'localhost' IDENTIFIED BY 'YOUR_DB_PASSWORD';
GRANT SELECT ON gdmodelo2.* TO 'gdmodelo'@'%';
GRANT SELECT ON gdmodelo2.* TO 'gdmodelo'@'localhost';
USE gdmodelo2;
CREATE TABLE IF NOT EXISTS _tabelas (Id INT AUTO_INCREMENT PRIMARY KEY, TabelaNome VARCHAR(64), Versao VARCHAR(20),
  Tipo VARCHAR(10), sistemas VARCHAR(200));
INSERT INTO _tabelas (TabelaNome, Versao, Tipo, sistemas)
  SELECT table_name, '1', 'Alter', 'TeltaLio' FROM information_schema.tables
  WHERE table_schema = 'gdmodelo2' AND table_name <> '_tabelas'
  AND NOT EXISTS (SELECT 1 FROM _tabelas);
