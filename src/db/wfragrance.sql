CREATE TABLE n_won_gen(wcode TEXT COLLATE NOCASE PRIMARY KEY,class TEXT,class2 TEXT,wname TEXT,wname2 TEXT,wname3 TEXT,wname4 TEXT,wname5 TEXT,rby TEXT,eby TEXT,rdate TEXT,edate TEXT,
m_cur INTEGER,m_fob INTEGER,w_cost1 REAL,w_cost2 REAL,w_cost3 REAL,w_cost4 REAL,w_cost5 REAL,w_v1 INTEGER,w_v2 INTEGER,w_v3 INTEGER,w_v4 INTEGER,w_v5 INTEGER,w_v6 INTEGER,
w_c1 REAL,w_c2 REAL,w_c3 REAL,w_c4 REAL,w_c5 REAL,w_c6 REAL,w_c7 REAL,w_c8 REAL,w_c9 REAL,w_c10 REAL,w_c11 REAL,w_c12 REAL,w_c13 REAL,w_c14 REAL,w_c15 REAL,w_c16 REAL,w_c17 REAL,
w_tx1 TEXT,w_tx2 TEXT,w_tx3 TEXT,w_tx4 TEXT,w_tx5 TEXT,w_tx6 TEXT,w_tx7 TEXT,w_tx8 TEXT);
CREATE TABLE n_won_spec(wcode TEXT COLLATE NOCASE PRIMARY KEY,wname TEXT,w_memo1 TEXT,w_memo2 TEXT,w_memo3 TEXT,w_memo4 TEXT,w_memo5 TEXT,w_memo6 TEXT,w_memo7 TEXT,w_memo8 TEXT,w_memo9 TEXT,w_memo10 TEXT,
w_fx1 TEXT,w_fx2 TEXT,w_fx3 TEXT,w_fx4 TEXT,w_fx5 TEXT,w_fx6 TEXT,w_fx7 TEXT,w_fx8 TEXT,w_fx9 TEXT,w_fx10 TEXT,w_fx11 TEXT,w_fx12 TEXT,w_cost6 REAL,w_cost7 REAL,w_cost8 REAL,w_cost9 REAL,w_cost10 REAL,w_cost11 REAL,w_cost12 REAL,w_cost13 REAL,w_cost14 REAL,w_cost15 REAL);
CREATE TABLE n_nutrition(wcode TEXT COLLATE NOCASE PRIMARY KEY,wname TEXT,water REAL,calorie REAL,cabo REAL,protein REAL,fat REAL,ash REAL,satfat REAL,transfat REAL DEFAULT 0,chol REAL,dietary REAL,sugar REAL,
mine_1 REAL,mine_2 REAL,mine_3 REAL,mine_4 REAL,mine_5 REAL,mine_6 REAL,mine_7 REAL,mine_8 REAL,mine_9 REAL,mine_10 REAL,mine_11 REAL,mine_12 REAL,mine_13 REAL,mine_14 REAL,mine_15 REAL,
vita_1 REAL,vita_2 REAL,vita_3 REAL,vita_4 REAL,vita_5 REAL,vita_6 REAL,vita_7 REAL,vita_8 REAL,vita_9 REAL,vita_10 REAL,vita_11 REAL,vita_12 REAL,vita_13 REAL,vita_14 REAL,vita_15 REAL,vita_16 REAL,vita_17 REAL,vita_18 REAL,vita_19 REAL);
-- old tables the dbTrans form converts
CREATE TABLE won_gen(wcode TEXT COLLATE NOCASE,c_sort TEXT,wname TEXT,wname2 TEXT,wname3 TEXT,wname4 TEXT,wname5 TEXT,reg_by TEXT,w_by TEXT,reg_date TEXT,w_date TEXT,pack_unit REAL,wuse1 REAL,
w_tx1 TEXT,w_tx2 TEXT,w_tx3 TEXT,w_tx5 TEXT,w_tx9 TEXT,w_tx10 TEXT,w_tx11 TEXT,w_memo1 TEXT,w_memo2 TEXT,w_memo3 TEXT,w_memo4 TEXT);
CREATE TABLE won_chem(wcode TEXT COLLATE NOCASE,wname TEXT,v1 INTEGER,v5 INTEGER,v6 INTEGER,c10 REAL,c11 REAL,c12 REAL,c13 REAL,c14 REAL,c17 REAL,c18 REAL);
CREATE TABLE won_cost(wcode TEXT COLLATE NOCASE,currency INTEGER,fob INTEGER,cost_11 REAL,cost_12 REAL,cost_13 REAL,cost_14 REAL,cost_15 REAL,cost_21 REAL,cost_22 REAL,cost_23 REAL,cost_24 REAL,cost_25 REAL,cost_31 REAL,cost_32 REAL,cost_33 REAL,cost_34 REAL,cost_35 REAL);
CREATE TABLE wonspec(woncode TEXT COLLATE NOCASE,s11 TEXT,s12 TEXT,s13 TEXT,s14 TEXT,s16 TEXT);
CREATE TABLE additive(serial INTEGER,name1 TEXT,name2 TEXT,name3 TEXT,name4 TEXT,name5 TEXT,sort TEXT,sort2 TEXT,clas TEXT,k_no TEXT,assay TEXT,f_note TEXT,p_form TEXT,
mp TEXT,bp TEXT,fp TEXT,refrax TEXT,density TEXT,solubility TEXT,solubility2 TEXT,mf TEXT,cas TEXT,fema TEXT,e_no TEXT,jecfa TEXT);
CREATE TABLE [1st](id INTEGER,kfda TEXT,fno TEXT,maker TEXT,price REAL,won TEXT);
CREATE TABLE density(id INTEGER,wname TEXT,erp TEXT,d1 REAL,d2 REAL,r1 REAL,r2 REAL);
INSERT INTO n_won_gen VALUES
('300011','-','-','주정','Alc','-','-','-','관리자','관리자','2024-01-01 00:00:00','2024-01-01 00:00:00',2,0,3000,3000,3000,3000,3000,0,0,6,0,0,0,0,0,0,0,0,0,0,79,79,0,0,0,0,0,0,0,1,'-','-','-','-','-','-','-','-'),
('300012','-','-','프로필렌글리콜','PG','-','-','-','관리자','관리자','2024-01-01 00:00:00','2024-01-01 00:00:00',2,0,3000,3000,3000,3000,3000,0,0,6,0,0,0,0,0,0,0,0,0,0,104,104,0,0,0,0,0,0,0,1,'-','-','-','-','-','-','-','-'),
('304783','-','-','디프로필렌글리콜','DPG','-','-','-','관리자','관리자','2024-01-01 00:00:00','2024-01-01 00:00:00',2,0,3000,3000,3000,3000,3000,0,0,6,0,0,0,0,0,0,0,0,0,0,102,102,0,0,0,0,0,0,0,1,'-','-','-','-','-','-','-','-'),
('300017','-','-','벤질벤조에이트','BB','-','-','-','관리자','관리자','2024-01-01 00:00:00','2024-01-01 00:00:00',2,0,3000,3000,3000,3000,3000,0,0,6,0,0,0,0,0,0,0,0,0,0,112,112,0,0,0,0,0,0,0,1,'-','-','-','-','-','-','-','-'),
('300018','-','-','이소프로필미리스테이트','IPM','-','-','-','관리자','관리자','2024-01-01 00:00:00','2024-01-01 00:00:00',2,0,3000,3000,3000,3000,3000,0,0,6,0,0,0,0,0,0,0,0,0,0,85,85,0,0,0,0,0,0,0,1,'-','-','-','-','-','-','-','-'),
('300000','-','-','메모','-','-','-','-','관리자','관리자','2024-01-01 00:00:00','2024-01-01 00:00:00',2,0,0,0,0,0,0,0,0,0,0,0,0,0,0,0,0,0,0,0,100,100,0,0,0,0,0,0,0,1,'-','-','-','-','-','-','-','-'),
('669042','-','-','정제수','Water','-','-','-','관리자','관리자','2024-01-01 00:00:00','2024-01-01 00:00:00',2,0,0,0,0,0,0,0,0,6,0,0,0,0,0,0,0,0,0,0,100,100,0,0,0,0,0,0,0,1,'-','-','-','-','-','-','-','-');
INSERT INTO n_won_spec VALUES
('300011','주정','주정','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-',0,0,0,0,0,0,0,0,0,0),
('300012','프로필렌글리콜','프로필렌글리콜','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-',0,0,0,0,0,0,0,0,0,0),
('304783','디프로필렌글리콜','디프로필렌글리콜','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-',0,0,0,0,0,0,0,0,0,0),
('300017','벤질벤조에이트','벤질벤조에이트','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-',0,0,0,0,0,0,0,0,0,0),
('300018','이소프로필미리스테이트','이소프로필미리스테이트','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-',0,0,0,0,0,0,0,0,0,0),
('300000','메모','메모','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-',0,0,0,0,0,0,0,0,0,0),
('669042','정제수','정제수','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-','-',0,0,0,0,0,0,0,0,0,0);
