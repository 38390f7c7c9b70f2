-- Sqldata.mdb: saved search conditions (SqldataFileName)
CREATE TABLE SqlList (
  ID INTEGER,
  SqlName TEXT(50) COLLATE NOCASE,
  SqlText LONGTEXT COLLATE NOCASE,
  FormID INTEGER
);
