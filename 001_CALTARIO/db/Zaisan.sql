-- Zaisan.mdb: copied, backed up and compacted only: an empty database
PRAGMA user_version = 1;
