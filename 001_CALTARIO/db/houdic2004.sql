-- houdic2004.mdb: the Buddhist-name dictionary that frmKmake lists (a word and its reading)
CREATE TABLE Houdic (
  ID INTEGER,
  Moji TEXT(50) COLLATE NOCASE,
  Yomi TEXT(50) COLLATE NOCASE
);
