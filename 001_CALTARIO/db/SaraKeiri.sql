-- SaraKeiri.mdb: a cash book (KeiriFileName; build.sh also writes SaraKeiriA … SaraKeiriS from it)
CREATE TABLE Meisai (
  ID INTEGER,
  KaikeiID INTEGER,
  MeisaiDate DATETIME,
  DkamokuNo INTEGER,
  CkamokuNo INTEGER,
  SkamokuNo INTEGER,
  DkamokuName TEXT(50) COLLATE NOCASE,
  CkamokuName TEXT(50) COLLATE NOCASE,
  SkoumokuName TEXT(50) COLLATE NOCASE,
  Shuunyuukingaku CURRENCY,
  Shishutukingaku CURRENCY,
  Kingaku CURRENCY,
  Zandaka CURRENCY,
  HouseNo TEXT(50) COLLATE NOCASE,
  Setainushi TEXT(50) COLLATE NOCASE,
  Hyouzijun INTEGER,
  Kouza TEXT(50) COLLATE NOCASE,
  HanyouNo INTEGER,
  Memo1 LONGTEXT COLLATE NOCASE,
  Memo2 LONGTEXT COLLATE NOCASE,
  Memo3 LONGTEXT COLLATE NOCASE,
  YGenkinKB YESNO,
  SGenkinKB YESNO,
  YKouzaKB YESNO,
  SKouzaKB YESNO,
  KouzaID INTEGER,
  YSID INTEGER,
  SetainushiKB INTEGER,
  SeiriNo INTEGER,
  KamokuID INTEGER,
  Renmei1 TEXT(50) COLLATE NOCASE,
  Renmei2 TEXT(50) COLLATE NOCASE,
  Renmei3 TEXT(50) COLLATE NOCASE,
  Renmei4 TEXT(50) COLLATE NOCASE,
  Renmei5 TEXT(50) COLLATE NOCASE,
  Renmei6 TEXT(50) COLLATE NOCASE
);
CREATE TABLE MasterKoumoku (
  ID INTEGER,
  ShuushiKB INTEGER,
  DkamokuNo INTEGER,
  CkamokuNo INTEGER,
  SkamokuNo INTEGER,
  DkamokuName TEXT(50) COLLATE NOCASE,
  CkamokuName TEXT(50) COLLATE NOCASE,
  SkamokuName TEXT(50) COLLATE NOCASE,
  SkoumokuName TEXT(50) COLLATE NOCASE,
  Narabi INTEGER,
  Hyoujijun INTEGER,
  Yosan CURRENCY,
  Kessan CURRENCY,
  Zan CURRENCY,
  TasseiRitu DOUBLE,
  ShiyouFg YESNO
);
-- The account items: the transfer rows 88 and 99, and one 大科目/中科目 of each side (ShuushiKB 1 収入, 2 支出)
-- that 勘定科目の新規登録 lists under 呼出, for the first items of an install to be made under.
INSERT INTO MasterKoumoku (ID, ShuushiKB, DkamokuNo, CkamokuNo, SkamokuNo, DkamokuName, CkamokuName, SkamokuName, SkoumokuName, Narabi, Hyoujijun, Yosan, Kessan, Zan, TasseiRitu, ShiyouFg) VALUES
  (1, 3, 8, 8, 88, '口座', '口座', '預入', '預入', 1, 1, 0, 0, 0, 0, -1),
  (2, 3, 9, 9, 99, '口座', '口座', '引出', '引出', 2, 2, 0, 0, 0, 0, -1),
  (3, 1, 1, 1, 1, '収入', '寺院収入', 'お布施', 'お布施', 3, 3, 0, 0, 0, 0, -1),
  (4, 2, 2, 1, 1, '支出', '寺院支出', '雑費', '雑費', 4, 4, 0, 0, 0, 0, -1);
CREATE TABLE MasterKouza (
  ID INTEGER,
  Ryakushou TEXT(50) COLLATE NOCASE
);
INSERT INTO MasterKouza (ID, Ryakushou) VALUES (1, '現金');
-- The counterparts that frmSearchMaster lists for a journal line (companies, assistant priests)
CREATE TABLE MasterCompany (
  ID INTEGER,
  Name TEXT(50) COLLATE NOCASE
);
CREATE TABLE MasterYakusou (
  ID INTEGER,
  Name TEXT(50) COLLATE NOCASE
);
