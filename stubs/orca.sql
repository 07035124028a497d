-- 代役：ORCA のデータベース（ここでは入手できない）。このプログラムが読む表と列だけ、少しの見本の行。
-- 読み込み: stubs/orca-db.sh（ユーザーとデータベース orca）
DROP TABLE IF EXISTS tbl_ptinf, tbl_ptnum, tbl_nyuinacct, tbl_syskanri;

CREATE TABLE tbl_ptinf (ptid integer PRIMARY KEY, name varchar(50), kananame varchar(50), sex char(1), birthday char(8));
CREATE TABLE tbl_ptnum (ptid integer PRIMARY KEY, ptnum varchar(20));
-- 入院会計：day_1 から day_31 はその日の部屋コード（0:なし）
CREATE TABLE tbl_nyuinacct (
    ptid integer, sryym char(6), sryka char(2), zaiskbkbn char(1), zaikaisu integer,
    day_1 integer NOT NULL DEFAULT 0, day_2 integer NOT NULL DEFAULT 0, day_3 integer NOT NULL DEFAULT 0, day_4 integer NOT NULL DEFAULT 0, day_5 integer NOT NULL DEFAULT 0, day_6 integer NOT NULL DEFAULT 0,
    day_7 integer NOT NULL DEFAULT 0, day_8 integer NOT NULL DEFAULT 0, day_9 integer NOT NULL DEFAULT 0, day_10 integer NOT NULL DEFAULT 0, day_11 integer NOT NULL DEFAULT 0, day_12 integer NOT NULL DEFAULT 0,
    day_13 integer NOT NULL DEFAULT 0, day_14 integer NOT NULL DEFAULT 0, day_15 integer NOT NULL DEFAULT 0, day_16 integer NOT NULL DEFAULT 0, day_17 integer NOT NULL DEFAULT 0, day_18 integer NOT NULL DEFAULT 0,
    day_19 integer NOT NULL DEFAULT 0, day_20 integer NOT NULL DEFAULT 0, day_21 integer NOT NULL DEFAULT 0, day_22 integer NOT NULL DEFAULT 0, day_23 integer NOT NULL DEFAULT 0, day_24 integer NOT NULL DEFAULT 0,
    day_25 integer NOT NULL DEFAULT 0, day_26 integer NOT NULL DEFAULT 0, day_27 integer NOT NULL DEFAULT 0, day_28 integer NOT NULL DEFAULT 0, day_29 integer NOT NULL DEFAULT 0, day_30 integer NOT NULL DEFAULT 0,
    day_31 integer NOT NULL DEFAULT 0
);
-- システム管理：kanricd 1005 は診療科（kbncd:コード、kanritbl:名称）、5001 は室料差額（kbncd:部屋コード、kanritbl:金額）
CREATE TABLE tbl_syskanri (kanricd char(4), kbncd varchar(8), kanritbl text);

INSERT INTO tbl_syskanri VALUES ('1005', '01', '内科'), ('1005', '10', '外科'),
    ('5001', '1', '3000'), ('5001', '2', '5500'), ('5001', '3', '10000');

INSERT INTO tbl_ptinf VALUES (1, '山田 太郎', 'ヤマダ タロウ', '1', '19500101'), (2, '佐藤 花子', 'サトウ ハナコ', '2', '19601231'),
    (3, '鈴木 一郎', 'スズキ イチロウ', '1', '19451115'), (4, '田中 次郎', 'タナカ ジロウ', '1', '19700505');
INSERT INTO tbl_ptnum VALUES (1, '00012'), (2, '00103'), (3, '00021'), (4, '00034');

INSERT INTO tbl_nyuinacct (ptid, sryym, sryka, zaiskbkbn, zaikaisu, day_1, day_2, day_3, day_4, day_5) VALUES
    (1, '202611', '01', '3', 1, 1, 1, 1, 1, 1),
    (1, '202612', '01', '3', 1, 2, 2, 2, 0, 0);
INSERT INTO tbl_nyuinacct (ptid, sryym, sryka, zaiskbkbn, zaikaisu, day_10, day_11, day_12) VALUES
    (2, '202611', '10', '3', 1, 3, 3, 3);
INSERT INTO tbl_nyuinacct (ptid, sryym, sryka, zaiskbkbn, zaikaisu, day_20, day_21) VALUES
    (3, '202612', '10', '3', 1, 1, 2),
    -- 検索に出ない行：在宅回数 0、別の区分
    (4, '202611', '01', '3', 0, 1, 1),
    (2, '202612', '10', '1', 1, 2, 2);
