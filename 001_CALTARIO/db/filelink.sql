-- filelink.mdb: files linked to households (FileLinkFileName)
CREATE TABLE FileLink (
  ID INTEGER,
  LinkDate DATETIME,
  HouseNo INTEGER,
  Household TEXT(50) COLLATE NOCASE,
  Title TEXT(50) COLLATE NOCASE,
  Memo1 TEXT(50) COLLATE NOCASE,
  FileName LONGTEXT COLLATE NOCASE,
  DestinationFolder TEXT(50) COLLATE NOCASE
);
