-- The licence store: one row, nothing set.
CREATE TABLE system (f1 VARCHAR(255), f2 VARCHAR(255), f3 VARCHAR(255), f4 VARCHAR(255), f5 VARCHAR(255), f6 VARCHAR(255), f7 VARCHAR(255));
INSERT INTO system (f1) VALUES (NULL);
