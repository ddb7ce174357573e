-- Schema and start rows of zip.db; the build keys it with the program's password.
CREATE TABLE M_SYSTEM (
    NAME  TEXT PRIMARY KEY,
    VALUE TEXT
);
INSERT INTO M_SYSTEM VALUES ('ワークフォルダー', '.\work');
INSERT INTO M_SYSTEM VALUES ('データフォルダー', '.\data');
-- The archive-server stand-in in stubs/archive-server.
INSERT INTO M_SYSTEM VALUES ('郵政省ＵＲＬ', 'http://localhost:8642');

-- Code 0 is "all prefectures"; GET_DATE is yyyyMM, '299912' for no data.
CREATE TABLE M_PREF (
    PREFCODE INTEGER PRIMARY KEY,
    PREFNAME TEXT,
    LZH_FILE TEXT,
    CSV_FILE TEXT,
    USE_FLAG INTEGER,
    GET_DATE TEXT
);
INSERT INTO M_PREF VALUES (0, '全国', '', '', 1, '299912');
INSERT INTO M_PREF VALUES (1, '北海道', '01hokkai.lzh', '01hokkai.csv', 0, '299912');
INSERT INTO M_PREF VALUES (2, '青森県', '02aomori.lzh', '02aomori.csv', 0, '299912');
INSERT INTO M_PREF VALUES (3, '岩手県', '03iwate.lzh', '03iwate.csv', 0, '299912');
INSERT INTO M_PREF VALUES (4, '宮城県', '04miyagi.lzh', '04miyagi.csv', 0, '299912');
INSERT INTO M_PREF VALUES (5, '秋田県', '05akita.lzh', '05akita.csv', 0, '299912');
INSERT INTO M_PREF VALUES (6, '山形県', '06yamaga.lzh', '06yamaga.csv', 0, '299912');
INSERT INTO M_PREF VALUES (7, '福島県', '07fukush.lzh', '07fukush.csv', 0, '299912');
INSERT INTO M_PREF VALUES (8, '茨城県', '08ibarak.lzh', '08ibarak.csv', 0, '299912');
INSERT INTO M_PREF VALUES (9, '栃木県', '09tochig.lzh', '09tochig.csv', 0, '299912');
INSERT INTO M_PREF VALUES (10, '群馬県', '10gumma.lzh', '10gumma.csv', 0, '299912');
INSERT INTO M_PREF VALUES (11, '埼玉県', '11saitam.lzh', '11saitam.csv', 0, '299912');
INSERT INTO M_PREF VALUES (12, '千葉県', '12chiba.lzh', '12chiba.csv', 0, '299912');
INSERT INTO M_PREF VALUES (13, '東京都', '13tokyo.lzh', '13tokyo.csv', 0, '299912');
INSERT INTO M_PREF VALUES (14, '神奈川県', '14kanaga.lzh', '14kanaga.csv', 0, '299912');
INSERT INTO M_PREF VALUES (15, '新潟県', '15niigat.lzh', '15niigat.csv', 0, '299912');
INSERT INTO M_PREF VALUES (16, '富山県', '16toyama.lzh', '16toyama.csv', 0, '299912');
INSERT INTO M_PREF VALUES (17, '石川県', '17ishika.lzh', '17ishika.csv', 0, '299912');
INSERT INTO M_PREF VALUES (18, '福井県', '18fukui.lzh', '18fukui.csv', 0, '299912');
INSERT INTO M_PREF VALUES (19, '山梨県', '19yamana.lzh', '19yamana.csv', 0, '299912');
INSERT INTO M_PREF VALUES (20, '長野県', '20nagano.lzh', '20nagano.csv', 0, '299912');
INSERT INTO M_PREF VALUES (21, '岐阜県', '21gifu.lzh', '21gifu.csv', 0, '299912');
INSERT INTO M_PREF VALUES (22, '静岡県', '22shizuo.lzh', '22shizuo.csv', 0, '299912');
INSERT INTO M_PREF VALUES (23, '愛知県', '23aichi.lzh', '23aichi.csv', 0, '299912');
INSERT INTO M_PREF VALUES (24, '三重県', '24mie.lzh', '24mie.csv', 0, '299912');
INSERT INTO M_PREF VALUES (25, '滋賀県', '25shiga.lzh', '25shiga.csv', 0, '299912');
INSERT INTO M_PREF VALUES (26, '京都府', '26kyouto.lzh', '26kyouto.csv', 0, '299912');
INSERT INTO M_PREF VALUES (27, '大阪府', '27osaka.lzh', '27osaka.csv', 0, '299912');
INSERT INTO M_PREF VALUES (28, '兵庫県', '28hyogo.lzh', '28hyogo.csv', 0, '299912');
INSERT INTO M_PREF VALUES (29, '奈良県', '29nara.lzh', '29nara.csv', 0, '299912');
INSERT INTO M_PREF VALUES (30, '和歌山県', '30wakaya.lzh', '30wakaya.csv', 0, '299912');
INSERT INTO M_PREF VALUES (31, '鳥取県', '31tottor.lzh', '31tottor.csv', 0, '299912');
INSERT INTO M_PREF VALUES (32, '島根県', '32shiman.lzh', '32shiman.csv', 0, '299912');
INSERT INTO M_PREF VALUES (33, '岡山県', '33okayam.lzh', '33okayam.csv', 0, '299912');
INSERT INTO M_PREF VALUES (34, '広島県', '34hirosh.lzh', '34hirosh.csv', 0, '299912');
INSERT INTO M_PREF VALUES (35, '山口県', '35yamagu.lzh', '35yamagu.csv', 0, '299912');
INSERT INTO M_PREF VALUES (36, '徳島県', '36tokush.lzh', '36tokush.csv', 0, '299912');
INSERT INTO M_PREF VALUES (37, '香川県', '37kagawa.lzh', '37kagawa.csv', 0, '299912');
INSERT INTO M_PREF VALUES (38, '愛媛県', '38ehime.lzh', '38ehime.csv', 0, '299912');
INSERT INTO M_PREF VALUES (39, '高知県', '39kochi.lzh', '39kochi.csv', 0, '299912');
INSERT INTO M_PREF VALUES (40, '福岡県', '40fukuok.lzh', '40fukuok.csv', 0, '299912');
INSERT INTO M_PREF VALUES (41, '佐賀県', '41saga.lzh', '41saga.csv', 0, '299912');
INSERT INTO M_PREF VALUES (42, '長崎県', '42nagasa.lzh', '42nagasa.csv', 0, '299912');
INSERT INTO M_PREF VALUES (43, '熊本県', '43kumamo.lzh', '43kumamo.csv', 0, '299912');
INSERT INTO M_PREF VALUES (44, '大分県', '44oita.lzh', '44oita.csv', 0, '299912');
INSERT INTO M_PREF VALUES (45, '宮崎県', '45miyaza.lzh', '45miyaza.csv', 0, '299912');
INSERT INTO M_PREF VALUES (46, '鹿児島県', '46kagosh.lzh', '46kagosh.csv', 0, '299912');
INSERT INTO M_PREF VALUES (47, '沖縄県', '47okinaw.lzh', '47okinaw.csv', 0, '299912');

-- The eight regions of frmPref's region boxes.
CREATE TABLE T_DISTRICT_PREF (
    DISTRICTCODE INTEGER,
    PREFCODE     INTEGER
);
INSERT INTO T_DISTRICT_PREF
SELECT CASE WHEN PREFCODE <= 7 THEN 1
            WHEN PREFCODE <= 14 THEN 2
            WHEN PREFCODE <= 20 THEN 3
            WHEN PREFCODE <= 24 THEN 4
            WHEN PREFCODE <= 30 THEN 5
            WHEN PREFCODE <= 35 THEN 6
            WHEN PREFCODE <= 39 THEN 7
            ELSE 8 END
      ,PREFCODE
FROM   M_PREF
WHERE  PREFCODE >= 1;
