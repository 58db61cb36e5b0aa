CREATE TABLE TableName ([Index] INTEGER PRIMARY KEY, RecDate TEXT, Msg TEXT, State TEXT, LoginName TEXT, Remark TEXT)
