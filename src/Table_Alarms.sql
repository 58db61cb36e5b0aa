CREATE TABLE TableName ([Index] Counter PRIMARY KEY, ID INTEGER, RecDate TEXT, ReTime TEXT, Description TEXT, AlarmValue TEXT, AckUser TEXT, AckTime TEXT, Remark TEXT)
