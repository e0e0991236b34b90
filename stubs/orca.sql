-- Stand-in for the ORCA database: only the tables and columns that the program's SQL reads, with
-- ORCA's conventions (dates as YYYYMMDD text, a blank flag as a space), and a few sample rows.
DROP TABLE IF EXISTS tbl_ptinf, tbl_ptnum, tbl_ptbyomei, tbl_byomei, tbl_syskanri;

CREATE TABLE tbl_ptinf (
    ptid       bigint PRIMARY KEY,
    kananame   varchar(50)  NOT NULL DEFAULT '',
    name       varchar(50)  NOT NULL DEFAULT '',
    sex        char(1)      NOT NULL DEFAULT '1',
    birthday   char(8)      NOT NULL DEFAULT '',
    home_tel1  varchar(15)  NOT NULL DEFAULT '',
    home_post  char(7)      NOT NULL DEFAULT '',
    home_adrs  varchar(100) NOT NULL DEFAULT '',
    home_banti varchar(100) NOT NULL DEFAULT ''
);

CREATE TABLE tbl_ptnum (
    ptid  bigint PRIMARY KEY,
    ptnum varchar(20) NOT NULL
);

CREATE TABLE tbl_byomei (
    byomeicd   char(7) PRIMARY KEY,
    byomei     varchar(100) NOT NULL,
    byomeikana varchar(100) NOT NULL DEFAULT '',
    icd10_1    varchar(5)   NOT NULL DEFAULT '',
    icd10_1_2  varchar(5)   NOT NULL DEFAULT '',
    nanbyocd   smallint     NOT NULL DEFAULT 0
);

CREATE TABLE tbl_ptbyomei (
    ptid        bigint       NOT NULL,
    byomei      varchar(100) NOT NULL,
    khnbyomeicd char(7)      NOT NULL DEFAULT '',
    nyugaikbn   char(1)      NOT NULL DEFAULT ' ',
    sryka       char(2)      NOT NULL DEFAULT '',
    syubyoflg   char(1)      NOT NULL DEFAULT ' ',
    sryymd      char(8)      NOT NULL,
    tenkikbn    char(1)      NOT NULL DEFAULT ' ',
    tenkiymd    varchar(8)   NOT NULL DEFAULT '',
    utagaiflg   char(1)      NOT NULL DEFAULT ' ',
    rezemm      smallint     NOT NULL DEFAULT 0,
    dltflg      char(1)      NOT NULL DEFAULT ' '
);

-- System management table: kanricd 1005 holds the departments, the name at the start of kanritbl.
CREATE TABLE tbl_syskanri (
    kanricd  char(4)      NOT NULL,
    kbncd    varchar(8)   NOT NULL,
    kanritbl varchar(500) NOT NULL DEFAULT '',
    PRIMARY KEY (kanricd, kbncd)
);

INSERT INTO tbl_syskanri VALUES
    ('1005', '01', '内科      ナイカ'),
    ('1005', '09', '小児科    ショウニカ'),
    ('1005', '11', '整形外科  セイケイゲカ'),
    ('1001', '01', '医療機関  イリョウキカン');

INSERT INTO tbl_byomei VALUES
    ('8833421', '本態性高血圧症',   'ホンタイセイコウケツアツショウ', 'I10',  'I10',  0),
    ('4019004', '高血圧症',         'コウケツアツショウ',             'I10',  'I10',  0),
    ('2500013', '２型糖尿病',       'ニガタトウニョウビョウ',         'E119', 'E119', 0),
    ('2724004', '高脂血症',         'コウシケッショウ',               'E785', 'E785', 0),
    ('4939004', '気管支喘息',       'キカンシゼンソク',               'J459', 'J459', 0),
    ('4659007', '急性上気道炎',     'キュウセイジョウキドウエン',     'J069', 'J069', 0),
    ('5351009', '急性胃炎',         'キュウセイイエン',               'K291', 'K291', 0),
    ('5354007', '慢性胃炎',         'マンセイイエン',                 'K295', 'K295', 0),
    ('5301010', '逆流性食道炎',     'ギャクリュウセイショクドウエン', 'K210', 'K210', 0),
    ('7153009', '変形性膝関節症',   'ヘンケイセイヒザカンセツショウ', 'M179', 'M179', 0),
    ('7242004', '腰痛症',           'ヨウツウショウ',                 'M545', 'M545', 0),
    ('3320001', 'パーキンソン病',   'パーキンソンビョウ',             'G20',  'G20',  9),
    ('4139007', '狭心症',           'キョウシンショウ',               'I209', 'I209', 0),
    ('4860002', '肺炎',             'ハイエン',                       'J189', 'J189', 0);

INSERT INTO tbl_ptinf VALUES
    (1, 'ヤマダ タロウ',   '山田 太郎', '1', '19500315', '03-1234-5678', '1000001', '東京都千代田区千代田', '1-2-3 "コーポ,山田" 201'),
    (2, 'サトウ ハナコ',   '佐藤 花子', '2', '19651120', '06-2345-6789', '5300001', '大阪府大阪市北区梅田', '2-3-4'),
    (3, 'スズキ イチロウ', '鈴木 一郎', '1', '19890108', '052-345-6789', '4500002', '愛知県名古屋市中村区名駅', '3-4-5'),
    (4, 'タナカ ジロウ',   '田中 次郎', '1', '20190501', '011-456-7890', '0600001', '北海道札幌市中央区北一条西', '4-5-6'),
    (5, 'タカハシ ケン',   '高橋 健',   '1', '19410210', '092-567-8901', '8100001', '福岡県福岡市中央区天神', '5-6-7');

INSERT INTO tbl_ptnum VALUES (1, '00001'), (2, '00002'), (3, '00003'), (4, '00010'), (5, '00105');

INSERT INTO tbl_ptbyomei (ptid, byomei, khnbyomeicd, nyugaikbn, sryka, syubyoflg, sryymd, tenkikbn, tenkiymd, utagaiflg, rezemm, dltflg) VALUES
    (1, '本態性高血圧症', '8833421', '2', '01', '1', '20200401', ' ', '',         ' ', 0, ' '),
    (1, '２型糖尿病',     '2500013', ' ', '01', ' ', '20210615', ' ', '',         ' ', 0, ' '),
    (1, '急性胃炎',       '5351009', '2', '01', ' ', '20241201', '1', '20241215', '2', 0, ' '),
    (1, '急性上気道炎',   '4659007', '2', '01', ' ', '20241210', ' ', '',         '2', 0, ' '),
    (2, '本態性高血圧症', '8833421', '2', '01', '1', '20190501', ' ', '',         ' ', 0, ' '),
    (2, '気管支喘息',     '4939004', '2', '09', ' ', '20230401', ' ', '',         ' ', 0, ' '),
    (3, '慢性胃炎',       '5354007', '1', '01', '1', '20230301', ' ', '',         ' ', 0, ' '),
    (3, '狭心症',         '4139007', '1', '01', ' ', '20241101', ' ', '',         '1', 0, ' '),
    (3, 'パーキンソン病', '3320001', '2', '01', '1', '20220110', ' ', '',         ' ', 0, ' '),
    (3, '肺炎',           '4860002', '1', '01', ' ', '20240105', ' ', '',         ' ', 0, '1'),
    (4, '急性上気道炎',   '4659007', '2', '09', '1', '20241205', ' ', '',         '3', 0, ' '),
    (4, '気管支喘息',     '4939004', '2', '09', ' ', '20230401', '3', '20240101', ' ', 0, ' '),
    (5, '変形性膝関節症', '7153009', '2', '11', '1', '20181020', ' ', '',         ' ', 0, ' '),
    (5, '腰痛症',         '7242004', '2', '11', ' ', '20200101', '8', '20200301', ' ', 3, ' '),
    (5, '高血圧症',       '4019004', '2', '01', ' ', '20150101', ' ', '',         ' ', 0, ' '),
    (5, '逆流性食道炎',   '5301010', '1', '01', ' ', '20100501', '2', '20120430', ' ', 0, ' ');
