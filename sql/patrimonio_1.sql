-- Banco da empresa 1: o esquema de empresa.sql (carregado antes) e as linhas para o programa abrir.
INSERT INTO `config` (`data_processamento`, `indice_correc`, `correcao`, `reavaliacao`)
  SELECT '2011-03-01', 1, 'N', 'N' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM `config`);
INSERT INTO `empresa` (`nome`, `cnpj`, `mascara_conta`)
  SELECT 'Empresa 1', '00.000.000/0001-00', '9.9.99.99.99.99' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM `empresa`);
