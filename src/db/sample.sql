CREATE TABLE sweet(id INTEGER PRIMARY KEY,name TEXT,code1 TEXT,storage TEXT);
CREATE TABLE savory(id INTEGER PRIMARY KEY,name TEXT,code1 TEXT,storage TEXT);
CREATE TABLE fragrance(id INTEGER PRIMARY KEY,name TEXT,code1 TEXT,storage TEXT);
INSERT INTO sweet VALUES(1,'샘플','-','-');
INSERT INTO savory VALUES(1,'샘플','-','-');
INSERT INTO fragrance VALUES(1,'샘플','-','-');
