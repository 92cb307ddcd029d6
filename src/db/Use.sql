CREATE TABLE insa(serial INTEGER,sabun TEXT COLLATE NOCASE,pass TEXT,name TEXT,company TEXT,team TEXT COLLATE NOCASE,won_tb TEXT,p1 INTEGER,access INTEGER,date TEXT,user TEXT,p20 TEXT,
op_1 REAL,op_2 REAL,op_3 REAL,op_4 REAL,op_5 REAL,op_6 REAL,op_7 REAL,op_8 REAL,op_9 REAL,op_10 REAL,op_11 REAL,op_12 REAL,op_13 REAL,op_14 REAL,op_15 REAL,op_16 TEXT,op_17 TEXT,
last_task1 TEXT,last_task2 TEXT,last_task3 TEXT,last_task4 TEXT,last_task5 TEXT,last_task6 TEXT,last_task7 TEXT,last_task8 TEXT,last_task9 TEXT,last_task10 TEXT);
INSERT INTO insa VALUES(1,'admin','1234','관리자','-','fragrance','wfragrance',9,0,'2024-01-01 00:00:00','-','A10001,',1,1,0,0,0,0,111,0,0,0,0,0,0,2.1,10,'NanumGothic','-','-','-','-','-','-','-','-','-','-','-');
