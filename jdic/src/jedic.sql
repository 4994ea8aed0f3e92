-- jedic.mdb, the Japanese-English dictionary, as a SQLite file (see stubs/OleDb.vb).
-- Same tables as jdic.mdb's J, last and jouyou; column thai holds the English meaning.
CREATE TABLE J (kanji TEXT, yomikata TEXT, thai TEXT, type TEXT);
INSERT INTO J VALUES
 ('日本', 'にほん', 'Japan', 'n'),
 ('日本語', 'にほんご', 'Japanese language', 'n'),
 ('本', 'ほん', 'book,volume', 'n'),
 ('猫', 'ねこ', 'cat', 'n'),
 ('犬', 'いぬ', 'dog', 'n'),
 ('学校', 'がっこう', 'school', 'n'),
 ('東京', 'とうきょう', 'Tokyo', 'n'),
 ('電車', 'でんしゃ', 'train,electric train', 'n'),
 ('食べる', 'たべる', 'to eat', 'v'),
 ('コーヒー', 'コーヒー', 'coffee', 'n');

CREATE TABLE last (ID INTEGER PRIMARY KEY AUTOINCREMENT, word TEXT);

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
