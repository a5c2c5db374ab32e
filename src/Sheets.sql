-- The sheets database, Sheets.mdb: the index of saved sheets; Save adds one table a sheet.

CREATE TABLE IndexTable (TableName Text, Game Integer, Country Text, Tech Text, Turn Integer, Account Integer, Orders Integer);
