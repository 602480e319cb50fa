-- carebilling seed data: the plainest rows that let each screen show something.
-- Filled by the lead from db/parts/*.sql at the end; loaded after db/schema.sql and db/parts/*.sql.
SET NAMES utf8mb4;
