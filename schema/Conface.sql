-- Conface: the database of 011 RenmeTra (its default; PelvaRix picks it by the programs installed beside it).
CREATE DATABASE Conface
GO
USE Conface
GO
-- 011: fingerprint templates of the biometric server (cod_usuario is the N. Identificador without leading zeros).
CREATE TABLE templates_usuario (
  cod_template INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
  cod_usuario NVARCHAR(20) NULL,
  dedo INT NULL,
  template VARBINARY(MAX) NULL,
  qualidade INT NULL
)
GO
