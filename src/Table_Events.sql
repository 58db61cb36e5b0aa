CREATE TABLE TableName ([Index] Counter PRIMARY KEY, RecDate TEXT, Msg TEXT, State TEXT, LoginName TEXT, Remark TEXT)
