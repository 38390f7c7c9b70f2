-- bank.mdb: the bank branches that frmSearchBank lists
CREATE TABLE Bank (
  BankNo TEXT(4) COLLATE NOCASE,
  BankName TEXT(50) COLLATE NOCASE,
  BankNameKana TEXT(50) COLLATE NOCASE,
  BranchNo TEXT(3) COLLATE NOCASE,
  BranchName TEXT(50) COLLATE NOCASE,
  BranchNameKana TEXT(50) COLLATE NOCASE
);
