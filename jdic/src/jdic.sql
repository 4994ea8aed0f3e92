-- jdic.mdb, the Japanese-Thai / Thai-Japanese dictionary, as a SQLite file (see stubs/OleDb.vb).
-- The build runs this script with sqlite3. Column order matters where the code reads by position.
CREATE TABLE Config (id INTEGER PRIMARY KEY, Lang INTEGER, BG INTEGER, J_FontName TEXT, J_FontSize REAL, T_FontName TEXT, T_FontSize REAL, FontName TEXT, FontSize REAL, DBDic INTEGER);
INSERT INTO Config VALUES (1, 3, 1, 'Monotype Corsiva', 20, 'Monotype Corsiva', 12, 'Monotype Corsiva', 10, 1);

CREATE TABLE J (kanji TEXT, yomikata TEXT, thai TEXT, type TEXT);
INSERT INTO J VALUES
 ('日本', 'にほん', 'ญี่ปุ่น,ประเทศญี่ปุ่น', 'n'),
 ('日本語', 'にほんご', 'ภาษาญี่ปุ่น', 'n'),
 ('日本人', 'にほんじん', 'คนญี่ปุ่น', 'n'),
 ('本', 'ほん', 'หนังสือ', 'n'),
 ('猫', 'ねこ', 'แมว', 'n'),
 ('犬', 'いぬ', 'สุนัข,หมา', 'n'),
 ('学校', 'がっこう', 'โรงเรียน', 'n'),
 ('切符', 'きっぷ', 'ตั๋ว', 'n'),
 ('東京', 'とうきょう', 'โตเกียว', 'n'),
 ('勉強', 'べんきょう', 'การเรียน,การศึกษา', 'n,v'),
 ('電車', 'でんしゃ', 'รถไฟ', 'n'),
 ('新聞', 'しんぶん', 'หนังสือพิมพ์', 'n'),
 ('食べる', 'たべる', 'กิน', 'v'),
 ('取る', 'とる', 'หยิบ,จับ,เอา,ถือ,รับ,ขโมย,กิน,จด,ถ่าย,เลือก,สมัคร,ลบ,ใช้เวลา,ครอบครอง', 'v'),
 ('ありがとう', 'ありがとう', 'ขอบคุณ', 'exp'),
 ('ねこじた', 'ねこじた', 'ลิ้นแมว (ไม่ชอบของร้อน)', 'n'),
 ('コーヒー', 'コーヒー', 'กาแฟ', 'n');

CREATE TABLE T (thai TEXT, kanji TEXT, yomikata TEXT, type TEXT);
INSERT INTO T VALUES
 ('แมว', '猫', 'ねこ', 'n'),
 ('กิน', '食べる,食う', 'たべる,くう', 'v'),
 ('หนังสือ', '本,書物', 'ほん,しょもつ', 'n'),
 ('กาแฟ', 'コーヒー', '', 'n');

CREATE TABLE last (ID INTEGER PRIMARY KEY AUTOINCREMENT, word TEXT);

-- Blank placeholder pictures (a white PNG).
CREATE TABLE JPicture (yomikata TEXT, kanji TEXT, picture BLOB);
INSERT INTO JPicture VALUES ('ねこ', '猫', X'89504E470D0A1A0A0000000D49484452000000A00000007801000000005DD9C4C2000000214944415478DA63F88F05308C0A8E0A8E0A8E0A8E0A8E0A8E0A8E0A8E0A0E35410016EF57287FEDC6E00000000049454E44AE426082');
CREATE TABLE TPicture (thai TEXT, picture BLOB);
INSERT INTO TPicture SELECT 'แมว', picture FROM JPicture;

CREATE TABLE jouyou (kanji TEXT, part TEXT, stroke INTEGER, level INTEGER, JLPT INTEGER, onyomi TEXT, kunyomi TEXT, piccode TEXT);
INSERT INTO jouyou VALUES
 ('日', '日', 4, 1, 5, 'ニチ,ジツ', 'ひ,か', '0001'),
 ('本', '木', 5, 1, 5, 'ホン', 'もと', '0002'),
 ('人', '人', 2, 1, 5, 'ジン,ニン', 'ひと', '0003'),
 ('語', '言', 14, 2, 5, 'ゴ', 'かた.る,かた.らう', '0004'),
 ('学', '子', 8, 1, 5, 'ガク', 'まな.ぶ', '0005'),
 ('校', '木', 10, 1, 5, 'コウ', NULL, '0006'),
 ('東', '木', 8, 2, 5, 'トウ', 'ひがし', '0007'),
 ('京', '亠', 8, 2, 4, 'キョウ,ケイ', NULL, '0008'),
 ('犬', '犬', 4, 1, 4, 'ケン', 'いぬ', '0009'),
 ('勉', '力', 10, 3, NULL, 'ベン', 'つと.める', '0010');
