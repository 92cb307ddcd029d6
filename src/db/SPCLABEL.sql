CREATE TABLE code(id INTEGER PRIMARY KEY,pcode TEXT,kname TEXT,pname TEXT,code_s TEXT,code_m TEXT,company TEXT,caution TEXT,lot TEXT,hno INTEGER,huganame TEXT,"begin" TEXT,net REAL,history TEXT);
CREATE TABLE huga(id INTEGER PRIMARY KEY,hno INTEGER,huganame TEXT,ingre TEXT,use TEXT,code_m TEXT);
CREATE TABLE kfda(id INTEGER,app TEXT,won TEXT,kfda TEXT);
CREATE TABLE setv(id INTEGER PRIMARY KEY,n10 REAL,n11 REAL,n12 REAL,n13 REAL,n14 REAL,n15 REAL,n16 REAL,n17 REAL,n18 REAL,n19 REAL,n20 REAL,n21 REAL,n22 REAL,n23 REAL,n24 REAL,n25 REAL,n26 REAL,n27 REAL,n28 REAL,n29 REAL,c10 TEXT,c11 TEXT,c12 TEXT,c13 TEXT,c14 TEXT,c15 TEXT,c16 TEXT);
INSERT INTO setv VALUES(1,5,5,40,40,40,10,20,30,40,50,60,9,9,9,9,9,9,0,0,0,'NanumGothic','NanumGothic','NanumGothic','NanumGothic','NanumGothic','NanumGothic','');
INSERT INTO kfda VALUES(1,'-','-','-'),(2,'착색료','-','(착색료)'),(3,'착색료','-','(착색료)'),(4,'-','-','(올레오레진)');
INSERT INTO code VALUES(1,'-','샘플','샘플','-','-','-','-','-',1,'-','2024-01-01',10,'-');
INSERT INTO huga VALUES(1,1,'샘플','-','-','-');
