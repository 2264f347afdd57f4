-- EasyJXC database (SQLite): the tables the program's SQL reads and the rows it needs to start.
-- LSFun (stubs/LS_CS) runs this file when the database named in valdalorcfgs.xml is missing, then
-- copies jxc, wlz and szz to jxc<yyyy>, wlz<yyyy>, szz<yyyy> for the year in valdalor.
-- Dates are stored as 'yyyy-MM-dd HH:mm:ss'; quantities and money are DOUBLE.
-- Sign-in: user admin, password admin123 (stored as Encrypt_HashPassword(…, "MD5")).

-- the company (login reads the one row; yyyy/mm is the open period, defset the 10 flags _dq0…_dq9)
CREATE TABLE valdalor (id INTEGER PRIMARY KEY AUTOINCREMENT, mc TEXT, dz TEXT, dh TEXT, lx TEXT,
  yyyy TEXT, mm TEXT, reg TEXT, yyyy0 TEXT, defkf TEXT, defghs TEXT, defset TEXT,
  ext1 TEXT, ext2 TEXT, ext3 TEXT, ext4 TEXT, ext5 TEXT, ext6 TEXT, ext7 TEXT, ext8 TEXT, ext9 TEXT, reg2 TEXT);
INSERT INTO valdalor (mc, dz, dh, lx, yyyy, mm, reg, yyyy0, defkf, defghs, defset, reg2)
  VALUES ('我的公司', '', '', '', strftime('%Y', 'now', 'localtime'), strftime('%m', 'now', 'localtime'), '',
          strftime('%Y', 'now', 'localtime'), '0001', '', '0000000000', '');

-- employees; q0…q9 are the rights login reads into _q1…_q10
CREATE TABLE users (id INTEGER PRIMARY KEY AUTOINCREMENT, name TEXT, un TEXT, pwd TEXT, zk DOUBLE DEFAULT 0,
  wd INTEGER, bm TEXT DEFAULT '', zw TEXT DEFAULT '', lx TEXT DEFAULT '', ck INTEGER,
  q0 BOOLEAN DEFAULT 0, q1 BOOLEAN DEFAULT 0, q2 BOOLEAN DEFAULT 0, q3 BOOLEAN DEFAULT 0, q4 BOOLEAN DEFAULT 0,
  q5 BOOLEAN DEFAULT 0, q6 BOOLEAN DEFAULT 0, q7 BOOLEAN DEFAULT 0, q8 BOOLEAN DEFAULT 0, q9 BOOLEAN DEFAULT 0,
  cs INTEGER DEFAULT 0, rq DATETIME);
INSERT INTO users (name, un, pwd, zk, wd, ck, q0, q1, q2, q3, q4, q5, q6, q7, q8, q9)
  VALUES ('管理员', 'admin', '0192023A7BBD73250516F069DF18B500', 100, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1);

-- stores (zl=0) and warehouses (zl=1)
CREATE TABLE wd (id INTEGER PRIMARY KEY AUTOINCREMENT, zl INTEGER, dm INTEGER, mc TEXT, dz TEXT DEFAULT '',
  dh TEXT DEFAULT '', yg DOUBLE DEFAULT 0, sx BOOLEAN DEFAULT 0);
INSERT INTO wd (zl, dm, mc) VALUES (0, 1, '总店');
INSERT INTO wd (zl, dm, mc) VALUES (1, 1, '总仓');

-- customers (zl=0) and suppliers (zl=1); the sys_ codes are the system's own for documents C-G
CREATE TABLE dw (id INTEGER PRIMARY KEY AUTOINCREMENT, dm TEXT, dwmc TEXT, dz TEXT DEFAULT '', dh TEXT DEFAULT '',
  lxr TEXT DEFAULT '', yg DOUBLE DEFAULT 0, dq INTEGER DEFAULT 0, fl TEXT DEFAULT '', zl INTEGER, sx BOOLEAN DEFAULT 0);
INSERT INTO dw (dm, dwmc, zl) VALUES ('sys_dbck', '调拨出库', 1);
INSERT INTO dw (dm, dwmc, zl) VALUES ('sys_dbrk', '调拨入库', 1);
INSERT INTO dw (dm, dwmc, zl) VALUES ('sys_pctk', '盘存调库', 1);
INSERT INTO dw (dm, dwmc, zl) VALUES ('sys_sptz', '商品调整', 1);
INSERT INTO dw (dm, dwmc, zl) VALUES ('sys_qcjc', '期初结存', 1);
INSERT INTO dw (dm, dwmc, zl) VALUES ('0001', '零售客户', 0);

-- code lists: zl 0 departments, 1 units, 2 job titles, 3 partner grades, 4 payment methods,
-- 5 income classes, 6 expense classes, 99 the choices of product field dm='ext1'…'ext6'
CREATE TABLE dm (id INTEGER PRIMARY KEY AUTOINCREMENT, zl INTEGER, dm TEXT DEFAULT '', mc TEXT, sx BOOLEAN DEFAULT 0);
INSERT INTO dm (zl, mc) VALUES (1, '个');
INSERT INTO dm (zl, mc) VALUES (4, '现金');
INSERT INTO dm (zl, mc) VALUES (4, '银行');

-- category trees: zl 0 products (cpdm.xml), 1 regions (dq.xml); sn numbers new product codes
CREATE TABLE dm_tree (id INTEGER PRIMARY KEY AUTOINCREMENT, zl INTEGER, fatherid INTEGER DEFAULT 0, mc TEXT,
  sx BOOLEAN DEFAULT 0, sn INTEGER DEFAULT 0);

-- products
CREATE TABLE cp (id INTEGER PRIMARY KEY AUTOINCREMENT, dm TEXT, mc TEXT, xh TEXT DEFAULT '', fl INTEGER DEFAULT 0,
  jldw TEXT DEFAULT '', xsdj DOUBLE DEFAULT 0, sx1 BOOLEAN DEFAULT 0, sx2 BOOLEAN DEFAULT 0, sx3 BOOLEAN DEFAULT 0,
  lr TEXT DEFAULT '', rq DATETIME DEFAULT (datetime('now', 'localtime')), cs TEXT DEFAULT '', zk DOUBLE DEFAULT 0,
  ext1 TEXT DEFAULT '', ext2 TEXT DEFAULT '', ext3 TEXT DEFAULT '', ext4 TEXT DEFAULT '', ext5 TEXT DEFAULT '',
  ext6 TEXT DEFAULT '', catid INTEGER DEFAULT 0, tid INTEGER DEFAULT 0, keywords TEXT DEFAULT '',
  price DOUBLE DEFAULT 0, syvevo_gqsl DOUBLE DEFAULT 0, period INTEGER DEFAULT 0, bz TEXT DEFAULT '',
  updatetime INTEGER DEFAULT 0, updatetime1 INTEGER DEFAULT 0, syvevo_sjid INTEGER DEFAULT 0,
  syvevo_cpid INTEGER DEFAULT 0, thumb TEXT DEFAULT '');

-- labels of the six product fields ext1…ext6 (an empty label hides the field; sx: it has a choice list)
CREATE TABLE cp_ext (dm TEXT PRIMARY KEY, mc TEXT DEFAULT '', sx BOOLEAN DEFAULT 0);
INSERT INTO cp_ext (dm) VALUES ('ext1');
INSERT INTO cp_ext (dm) VALUES ('ext2');
INSERT INTO cp_ext (dm) VALUES ('ext3');
INSERT INTO cp_ext (dm) VALUES ('ext4');
INSERT INTO cp_ext (dm) VALUES ('ext5');
INSERT INTO cp_ext (dm) VALUES ('ext6');

-- stock and moving-average cost per warehouse and product
CREATE TABLE cp_my (id INTEGER PRIMARY KEY AUTOINCREMENT, ck INTEGER, cpdm TEXT, kcsl DOUBLE DEFAULT 0,
  kcdj DOUBLE DEFAULT 0, kcjg DOUBLE DEFAULT 0);

-- rows per printed page of each document kind
CREATE TABLE dj_pnt (id INTEGER PRIMARY KEY AUTOINCREMENT, dm TEXT, h INTEGER);
INSERT INTO dj_pnt (dm, h) VALUES ('A', 10), ('B', 10), ('C', 10), ('D', 10), ('E', 10), ('F', 10), ('G', 10),
  ('H', 10), ('I', 10), ('J', 10), ('K', 10), ('L', 10), ('M', 10), ('X', 10), ('Y', 10);

-- what the publishing platform holds (syvevo_fp fills it on open)
CREATE TABLE syvevo_tmp (id INTEGER PRIMARY KEY AUTOINCREMENT, zl INTEGER, ybid INTEGER DEFAULT 0,
  upt INTEGER DEFAULT 0, thumb TEXT DEFAULT '');

-- the yearly tables' definitions (copied to jxc<yyyy>, wlz<yyyy>, szz<yyyy>):
-- document lines (sl0/dj0/jg0 in, sl1/dj1/jg1 out), receipts/payments and balances, other income/expense
CREATE TABLE jxc (id INTEGER PRIMARY KEY AUTOINCREMENT, m INTEGER, wd INTEGER, ck INTEGER, bh TEXT,
  rq DATETIME DEFAULT (datetime('now', 'localtime')), cp TEXT, dw TEXT, ydj TEXT DEFAULT '',
  sl0 DOUBLE DEFAULT 0, dj0 DOUBLE DEFAULT 0, jg0 DOUBLE DEFAULT 0, sl1 DOUBLE DEFAULT 0, dj1 DOUBLE DEFAULT 0,
  jg1 DOUBLE DEFAULT 0, cbdj DOUBLE DEFAULT 0, cbjg DOUBLE DEFAULT 0, bz TEXT DEFAULT '', ry1 TEXT, ry2 TEXT, ry3 TEXT,
  sx BOOLEAN DEFAULT 0, rq1 DATETIME DEFAULT (datetime('now', 'localtime')), jh BOOLEAN DEFAULT 0);
CREATE TABLE wlz (id INTEGER PRIMARY KEY AUTOINCREMENT, m INTEGER, wd INTEGER, bh TEXT DEFAULT '',
  zffs TEXT DEFAULT '', dw TEXT, fx INTEGER DEFAULT 0, hk DOUBLE DEFAULT 0, zk DOUBLE DEFAULT 0, jf DOUBLE DEFAULT 0,
  df DOUBLE DEFAULT 0, yg DOUBLE DEFAULT 0, bz TEXT DEFAULT '', lr TEXT, rq DATETIME DEFAULT (datetime('now', 'localtime')));
CREATE TABLE szz (id INTEGER PRIMARY KEY AUTOINCREMENT, m INTEGER, wd INTEGER, bh TEXT DEFAULT '', sfzl TEXT, jg0 DOUBLE DEFAULT 0,
  jg1 DOUBLE DEFAULT 0, bz TEXT DEFAULT '', lr TEXT, rq DATETIME DEFAULT (datetime('now', 'localtime')));
