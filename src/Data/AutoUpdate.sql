CREATE TABLE lastUpdate (ID INTEGER PRIMARY KEY AUTOINCREMENT, version TEXT, tglUpdate TEXT, jamUpdate TEXT, status INTEGER);
CREATE TABLE detailUpdate (ID INTEGER PRIMARY KEY AUTOINCREMENT, ID_lastUpdate INTEGER, jenisAplikasi TEXT, jenisUpdate TEXT, description TEXT);
