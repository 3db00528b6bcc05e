-- T-SQL functions that the program's given SQL uses, for MariaDB.
USE Pessoal;
-- "SELECT SCOPE_IDENTITY();" after an INSERT in the same command: the key it gave.
CREATE FUNCTION IF NOT EXISTS SCOPE_IDENTITY() RETURNS BIGINT NOT DETERMINISTIC NO SQL RETURN LAST_INSERT_ID();
