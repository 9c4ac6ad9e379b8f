-- Banco patrimonio: tabelas comuns a todas as empresas.
CREATE DATABASE IF NOT EXISTS `patrimonio` CHARACTER SET utf8mb4;
USE `patrimonio`;

CREATE TABLE IF NOT EXISTS `pesquisa` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `tabela` VARCHAR(50) NOT NULL,
  `campo` VARCHAR(50) NOT NULL,
  `descricao` VARCHAR(100) NOT NULL,
  `filtro` CHAR(1) NULL,
  `coluna` CHAR(1) NULL,
  `tamanho_coluna` INT NULL,
  `ordem` INT NULL
);
