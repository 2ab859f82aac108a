-- The verse database: the table CUVPY, the saved queries and the sample verses. The build makes
-- KJVCUVpy.db beside the program from this file.
-- VerseID is the book number, a three-digit chapter and a three-digit verse (John 3:16 is 43003016).
-- VersePY has one token for each character of Verse, each followed by one space; VersePYx is the
-- same without tone digits.
CREATE TABLE CUVPY (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    VerseID INTEGER,
    Verse TEXT,
    VerseS TEXT,
    VersePY TEXT,
    VersePYx TEXT,
    KJV TEXT
);

-- Access keeps its saved queries in the database; here they are rows of SavedQueries, run by
-- "EXECUTE Name". @p1, @p2 ... are the parameters in the order that the caller adds them.
CREATE TABLE SavedQueries (Name TEXT PRIMARY KEY, Body TEXT);
INSERT INTO SavedQueries VALUES ('procVersesAddItem', 'INSERT INTO CUVPY (VerseID, Verse, VersePY) VALUES (@p1, @p2, @p3)');
INSERT INTO SavedQueries VALUES ('procUpdateVerse', 'UPDATE CUVPY SET Verse = @p2 WHERE VerseID = @p1');
INSERT INTO SavedQueries VALUES ('procUpdateVersePY', 'UPDATE CUVPY SET VersePY = @p3 WHERE VerseID = @p1');
INSERT INTO SavedQueries VALUES ('procVersesDeleteItem', 'DELETE FROM CUVPY WHERE ID = @p1');

INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, VersePYx, KJV) VALUES (1001001, '起初，神創造天地。', '起初，神创造天地。', 'qi3 chu1 , shen2 chuang4 zao4 tian1 di4 . ', 'qi chu , shen chuang zao tian di . ', 'In the beginning God created the heaven and the earth.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, VersePYx, KJV) VALUES (1001002, '地是空虛混沌，淵面黑暗；神的靈運行在水面上。', '地是空虚混沌，渊面黑暗；神的灵运行在水面上。', 'di4 shi4 kong1 xu1 hun4 dun4 , yuan1 mian4 hei1 an4 ; shen2 de5 ling2 yun4 xing2 zai4 shui3 mian4 shang4 . ', 'di shi kong xu hun dun , yuan mian hei an ; shen de ling yun xing zai shui mian shang . ', 'And the earth was without form, and void; and darkness was upon the face of the deep. And the Spirit of God moved upon the face of the waters.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, VersePYx, KJV) VALUES (1001003, '神說：要有光，就有了光。', '神说：要有光，就有了光。', 'shen2 shuo1 : yao4 you3 guang1 , jiu4 you3 le5 guang1 . ', 'shen shuo : yao you guang , jiu you le guang . ', 'And God said, Let there be light: and there was light.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, VersePYx, KJV) VALUES (1001004, '神看光是好的，就把光暗分開了。', '神看光是好的，就把光暗分开了。', 'shen2 kan4 guang1 shi4 hao3 de5 , jiu4 ba3 guang1 an4 fen1 kai1 le5 . ', 'shen kan guang shi hao de , jiu ba guang an fen kai le . ', 'And God saw the light, that it was good: and God divided the light from the darkness.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, VersePYx, KJV) VALUES (1001005, '神稱光為晝，稱暗為夜。有晚上，有早晨，這是頭一日。', '神称光为昼，称暗为夜。有晚上，有早晨，这是头一日。', 'shen2 cheng1 guang1 wei4 zhou4 , cheng1 an4 wei4 ye4 . you3 wan3 shang4 , you3 zao3 chen2 , zhe4 shi4 tou2 yi1 ri4 . ', 'shen cheng guang wei zhou , cheng an wei ye . you wan shang , you zao chen , zhe shi tou yi ri . ', 'And God called the light Day, and the darkness he called Night. And the evening and the morning were the first day.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, VersePYx, KJV) VALUES (19023001, '〔大衛的詩。〕耶和華是我的牧者，我必不致缺乏。', '〔大卫的诗。〕耶和华是我的牧者，我必不致缺乏。', '( da4 wei4 de5 shi1 . ) ye1 he2 hua2 shi4 wo3 de5 mu4 zhe3 , wo3 bi4 bu4 zhi4 que1 fa2 . ', '( da wei de shi . ) ye he hua shi wo de mu zhe , wo bi bu zhi que fa . ', 'The LORD is my shepherd; I shall not want.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, VersePYx, KJV) VALUES (19023002, '他使我躺臥在青草地上，領我在可安歇的水邊。', '他使我躺卧在青草地上，领我在可安歇的水边。', 'ta1 shi3 wo3 tang3 wo4 zai4 qing1 cao3 di4 shang4 , ling3 wo3 zai4 ke3 an1 xie1 de5 shui3 bian1 . ', 'ta shi wo tang wo zai qing cao di shang , ling wo zai ke an xie de shui bian . ', 'He maketh me to lie down in green pastures: he leadeth me beside the still waters.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, VersePYx, KJV) VALUES (19023003, '他使我的靈魂甦醒，為自己的名引導我走義路。', '他使我的灵魂苏醒，为自己的名引导我走义路。', 'ta1 shi3 wo3 de5 ling2 hun2 su1 xing3 , wei4 zi4 ji3 de5 ming2 yin3 dao3 wo3 zou3 yi4 lu4 . ', 'ta shi wo de ling hun su xing , wei zi ji de ming yin dao wo zou yi lu . ', 'He restoreth my soul: he leadeth me in the paths of righteousness for his name’s sake.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, VersePYx, KJV) VALUES (43003016, '神愛世人，甚至將他的獨生子賜給他們，叫一切信他的，不至滅亡，反得永生。', '神爱世人，甚至将他的独生子赐给他们，叫一切信他的，不至灭亡，反得永生。', 'shen2 ai4 shi4 ren2 , shen4 zhi4 jiang1 ta1 de5 du2 sheng1 zi3 ci4 gei3 ta1 men5 , jiao4 yi1 qie4 xin4 ta1 de5 , bu4 zhi4 mie4 wang2 , fan3 de2 yong3 sheng1 . ', 'shen ai shi ren , shen zhi jiang ta de du sheng zi ci gei ta men , jiao yi qie xin ta de , bu zhi mie wang , fan de yong sheng . ', 'For God so loved the world, that he gave his only begotten Son, that whosoever believeth in him should not perish, but have everlasting life.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, VersePYx, KJV) VALUES (43003017, '因為神差他的兒子降世，不是要定世人的罪，乃是要叫世人因他得救。', '因为神差他的儿子降世，不是要定世人的罪，乃是要叫世人因他得救。', 'yin1 wei4 shen2 chai1 ta1 de5 er2 zi3 jiang4 shi4 , bu4 shi4 yao4 ding4 shi4 ren2 de5 zui4 , nai3 shi4 yao4 jiao4 shi4 ren2 yin1 ta1 de2 jiu4 . ', 'yin wei shen chai ta de er zi jiang shi , bu shi yao ding shi ren de zui , nai shi yao jiao shi ren yin ta de jiu . ', 'For God sent not his Son into the world to condemn the world; but that the world through him might be saved.');
