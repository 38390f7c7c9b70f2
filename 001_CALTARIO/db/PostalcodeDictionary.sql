-- PostalcodeDictionary.mdb: postal-code dictionary
CREATE TABLE PostalCode (
  PostalCode TEXT(50) COLLATE NOCASE,
  Address LONGTEXT COLLATE NOCASE
);
