-- PontoGalnelia4: the default database of the device programs (bc_config.ini NOME_BANCOS). Tables and columns as the code reads and writes them.
CREATE DATABASE PontoGalnelia4
GO
USE PontoGalnelia4
GO
-- 003, 005, 034: people; estado is the TipoEstadoFuncionario byte, invisivel/demissao filter the active ones.
CREATE TABLE funcionarios (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  nome NVARCHAR(100) NULL,
  n_identificador NVARCHAR(20) NULL,
  n_pis NVARCHAR(20) NULL,
  estado TINYINT NULL,
  demissao DATETIME NULL,
  invisivel BIT NOT NULL DEFAULT 0,
  estrutura_id INT NULL
)
GO
-- 005: fingerprint templates of each person.
CREATE TABLE funcionarios_digitais (
  id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  funcionario_id INT NOT NULL,
  template_codigo NVARCHAR(50) NULL,
  template VARBINARY(MAX) NULL,
  dedo INT NULL,
  master BIT NOT NULL DEFAULT 0
)
GO
-- 003, 021: named settings.
CREATE TABLE configs (
  nome NVARCHAR(100) NOT NULL PRIMARY KEY,
  valor NVARCHAR(MAX) NULL
)
GO
