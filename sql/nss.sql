-- Banco nss: usuários, sistemas, perfis de menu, empresas e rastreamento.
CREATE DATABASE IF NOT EXISTS `nss` CHARACTER SET utf8mb4;
USE `nss`;

CREATE TABLE IF NOT EXISTS `usuarios` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `login` VARCHAR(30) NOT NULL,
  `nome` VARCHAR(100) NOT NULL,
  `senha` VARCHAR(50) NOT NULL,
  `administrador` TINYINT(1) NOT NULL DEFAULT 0,
  `perfil_menu` INT NULL,
  `ultimo_acesso` DATETIME NULL
);

CREATE TABLE IF NOT EXISTS `sistemas` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `nome` VARCHAR(100) NOT NULL,
  `prefixo_tabelas` VARCHAR(30) NOT NULL
);

CREATE TABLE IF NOT EXISTS `permissao_menu_det` (
  `id_detalhe` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `id_permissao` INT NOT NULL,
  `name` VARCHAR(100) NOT NULL,
  `habilitado` TINYINT(1) NOT NULL DEFAULT 1
);

CREATE TABLE IF NOT EXISTS `empresas` (
  `id` INT NOT NULL PRIMARY KEY,
  `nome` VARCHAR(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS `rastreamento` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `id_usuario` INT NULL,
  `id_sistema` INT NULL,
  `data_hora` DATETIME NOT NULL,
  `descricao` VARCHAR(255) NOT NULL
);

INSERT INTO `sistemas` (`id`, `nome`, `prefixo_tabelas`) VALUES (1, 'Controle Patrimonial', 'patrimonio_')
  ON DUPLICATE KEY UPDATE `prefixo_tabelas` = VALUES(`prefixo_tabelas`);
INSERT INTO `empresas` (`id`, `nome`) VALUES (1, 'Empresa 1')
  ON DUPLICATE KEY UPDATE `nome` = VALUES(`nome`);
