-- 代替部品: 本番 Oracle の代わりに PostgreSQL へ読み込むサンプルデータ（会社 1）。
-- db/setup.sh が db/schema.sql の後に読み込む。

-- システム: 端数処理 四捨五入、仕入ロックなし
INSERT INTO SYSTM (KAISYA, HASU, SIRLOCK, SIDENGYO, IDDENGYO) VALUES (1, 0, 0, 100, 50);

-- オプション（その他名称 MAIN 999）
INSERT INTO SNAME (KAISYA, MAIN, SUB, NM, VALUE1, VALUE2) VALUES
 (1, 999,  34, '数量小数２位',       0, 0),
 (1, 999,  40, '店舗別商品マスター', 1, 0),
 (1, 999, 179, 'シートロック',       1, 0),
 (1, 999, 302, '端数処理 原価/売価', 0, 0);

-- 季節（MAIN 3）、サイズ（MAIN 6）、カラー（MAIN 8）
INSERT INTO SNAME (KAISYA, MAIN, SUB, NM) VALUES
 (1, 3, 1, '春'), (1, 3, 2, '夏'), (1, 3, 3, '秋'), (1, 3, 4, '冬'),
 (1, 6, 1, 'S'), (1, 6, 2, 'M'), (1, 6, 3, 'L'),
 (1, 8, 1, 'ホワイト'), (1, 8, 2, 'ブラック'), (1, 8, 3, 'ネイビー');

INSERT INTO TENPO (KAISYA, CD, NM) VALUES (1, 1, '本店'), (1, 2, '駅前店'), (1, 3, '郊外店');

INSERT INTO TANTO (KAISYA, CD, NM, PASSWORD, LVL) VALUES
 (1, 1, '山田 太郎', 0, 1),
 (1, 2, '佐藤 花子', 1234, 2);

INSERT INTO BUMON (KAISYA, CD, NM, URITAX, SIRTAX) VALUES
 (1, 10, '婦人衣料', 0, 0),
 (1, 20, '紳士衣料', 0, 1),
 (1, 30, '雑貨',     0, 2);

INSERT INTO SIIRE (KAISYA, CD, NM) VALUES (1, 100, '東京繊維'), (1, 200, '大阪商事');

INSERT INTO MAKER (KAISYA, CD, NM) VALUES (1, 501, 'サンプル工房'), (1, 502, 'ノース衣料');

-- 消費税率（税率区分 0: 標準）
INSERT INTO TAXMF (KAISYA, TAXKUBN, S_DATE, RITU) VALUES (1, 0, 20140401, 8), (1, 0, 20191001, 10);

INSERT INTO SYOHN (KAISYA, TENPO, CD, NM, BUMON, MAKER, SIIRE, HINBAN, COLOR, SSIZE, COLONO, SIZENO, KISETU,
                   DKIN, DKINS, UKIN, UKINS, TEIKA, SDKIN, SDKINS, ZKOSU, ESDATE) VALUES
 (1, 1, 4900000000016, 'ブラウス 白 M',     10, 501, 100, 'BL-100', '', '', 1, 2, 1, 1500, 1650, 3000, 3300, 3000, 1500, 1650, 5, 20260301),
 (1, 1, 4900000000023, 'ブラウス 黒 L',     10, 501, 100, 'BL-100', '', '', 2, 3, 1, 1500, 1650, 3000, 3300, 3000, 1500, 1650, 3, 20260302),
 (1, 1, 4900000000030, 'ジャケット 紺 L',   20, 502, 200, 'JK-200', '', '', 3, 3, 3, 6000, 6600, 12000, 13200, 12000, 6000, 6600, 2, 20260901),
 (1, 1, 4900000000047, 'マフラー',          30, 502, 200, 'MF-300', '', '', 2, 0, 4, 800, 880, 1980, 2178, 1980, 800, 880, 10, 20261001),
 (1, 2, 4900000000016, 'ブラウス 白 M',     10, 501, 100, 'BL-100', '', '', 1, 2, 1, 1500, 1650, 3000, 3300, 3000, 1500, 1650, 4, 20260301),
 (1, 0, 4900000000016, 'ブラウス 白 M 本部', 10, 501, 100, 'BL-100', '', '', 1, 2, 1, 1500, 1650, 3000, 3300, 3000, 1500, 1650, 0, 20260301);
