-- MK2413 在庫一覧：スキーマとサンプルデータ（会社 1）
DROP TABLE IF EXISTS msg, tenpo, bumon, maker, color, size, syohn, zaiko;

CREATE TABLE msg (msgno integer PRIMARY KEY, msg text NOT NULL);
-- マスタ（会社、コード、名称）
CREATE TABLE tenpo (kaisya integer, code integer, name text NOT NULL, PRIMARY KEY (kaisya, code));
CREATE TABLE bumon (LIKE tenpo INCLUDING ALL);
CREATE TABLE maker (LIKE tenpo INCLUDING ALL);
CREATE TABLE color (LIKE tenpo INCLUDING ALL);
CREATE TABLE size (LIKE tenpo INCLUDING ALL);
-- 商品（店舗 0 は全店、店舗の商品があればそちら）
CREATE TABLE syohn (kaisya integer, tenpo integer, syohn bigint, name text NOT NULL, bumon integer NOT NULL,
    maker integer NOT NULL, hinban text NOT NULL, colono integer NOT NULL, sizeno integer NOT NULL,
    dkin integer NOT NULL, ukin integer NOT NULL, PRIMARY KEY (kaisya, tenpo, syohn));
-- 在庫（店舗、商品、日付）
CREATE TABLE zaiko (kaisya integer, tenpo integer, syohn bigint, zdate date, kosu integer NOT NULL,
    tkosu integer NOT NULL, hkosu integer NOT NULL, PRIMARY KEY (kaisya, tenpo, syohn, zdate));

INSERT INTO msg VALUES
    (20, 'ダイアログエラー'),
    (21, 'ＣＳＶファイル書出し中止'),
    (22, 'ＣＳＶファイル書込みエラー'),
    (23, 'ＰＤＦファイル書込みエラー'),
    (24, 'ＰＤＦファイル書出し中止'),
    (26, 'ＣＳＶデータ書出し中'),
    (27, 'ＣＳＶファイル書出し完了'),
    (29, 'ＰＤＦデータ書出し中');

INSERT INTO tenpo VALUES (1, 1, '本店'), (1, 2, '駅前店'), (1, 3, '郊外店'), (1, 4, '北口店');
INSERT INTO bumon VALUES (1, 10, '婦人服'), (1, 20, '紳士服'), (1, 30, '雑貨');
INSERT INTO maker VALUES (1, 100, 'アルファ'), (1, 200, 'ベータ'), (1, 300, 'ガンマ');
INSERT INTO color VALUES (1, 1, 'ブラック'), (1, 2, 'ホワイト'), (1, 3, 'ネイビー');
INSERT INTO size VALUES (1, 1, 'S'), (1, 2, 'M'), (1, 3, 'L');

INSERT INTO syohn VALUES
    (1, 0, 4901000000001, 'ニットカーディガン', 10, 100, 'A101', 1, 2, 2400, 4900),
    (1, 0, 4901000000002, 'プリーツスカート', 10, 100, 'A102', 3, 1, 2000, 3900),
    (1, 0, 4901000000003, 'ブラウス', 10, 200, 'B201', 2, 2, 1500, 2900),
    (1, 0, 4901000000004, 'ワンピース', 10, 300, 'C301', 3, 3, 3500, 6900),
    (1, 0, 4901000000005, 'ドレスシャツ', 20, 200, 'B202', 2, 3, 1800, 3500),
    (1, 0, 4901000000006, 'スラックス', 20, 200, 'B203', 3, 2, 2500, 4900),
    (1, 0, 4901000000007, 'ジャケット', 20, 300, 'C302', 1, 3, 6000, 12000),
    (1, 0, 4901000000008, 'ポロシャツ', 20, 100, 'A103', 2, 1, 1200, 2500),
    (1, 0, 4901000000009, 'トートバッグ', 30, 300, 'C303', 1, 2, 1000, 1900),
    (1, 0, 4901000000010, 'ストール', 30, 100, 'A104', 3, 2, 800, 1500),
    (1, 0, 4901000000011, 'ベルト', 30, 200, 'B204', 1, 3, 900, 1800),
    (1, 0, 4901000000012, 'ソックス', 30, 300, 'C304', 2, 1, 200, 500),
    -- 駅前店だけの売価
    (1, 2, 4901000000001, 'ニットカーディガン（駅前）', 10, 100, 'A101', 1, 2, 2400, 4500);

-- 全店全商品の在庫（11/30 と 12/01）、郊外店に商品マスタに無い商品の在庫
INSERT INTO zaiko
SELECT 1, t.code, s.syohn, d.zdate, (s.syohn % 100 * 7 + t.code * 3) % 20 + d.add, s.syohn % 3, (s.syohn + t.code) % 2
FROM tenpo t, syohn s, (VALUES (DATE '2026-11-30', 5), (DATE '2026-12-01', 0)) d (zdate, add)
WHERE s.tenpo = 0;
INSERT INTO zaiko VALUES (1, 3, 4909999999999, DATE '2026-12-01', 3, 0, 0);
