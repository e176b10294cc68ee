-- Schema of NIDData.accdb: one row a visit, written by savedata and read by the queue lookup,
-- ReadPict, Form2 and NurseForm3.
CREATE TABLE personal (
  pCounter INTEGER PRIMARY KEY AUTOINCREMENT,
  Queue TEXT, OnDate TEXT, OnTime TEXT, PIN TEXT,
  Prefix TEXT, FirstName TEXT, LastName TEXT, EPREFIX TEXT, EFIRSTNAME TEXT, ELASTNAME TEXT,
  TSex TEXT, BIRTHDAY TEXT,
  P_NO TEXT, P_GROUP TEXT, P_TROK TEXT, P_SOI TEXT, P_STREET TEXT, P_TUMBOL TEXT, P_AMPHUR TEXT, P_PROVINCE TEXT,
  DateOfIssue TEXT, DateOfExpiry TEXT, CardFrom TEXT,
  Comment TEXT, NID_Case TEXT, NID_UseDate TEXT, NID_CardNO TEXT, CheckCode TEXT, TimeStamps TEXT,
  Photograph BLOB, NID_Comment TEXT, NID TEXT, Command TEXT
);
