-- Schema of transcriptswebYY.accdb (YY: the last two digits of the Buddhist-era year): the school's
-- students, looked up by the barcode check-in. StudImage holds a photo as Base64 text.
CREATE TABLE STUDENT (
  id TEXT PRIMARY KEY, PIN TEXT, xYearth TEXT, xROOM TEXT,
  PREFIX TEXT, FIRSTNAME TEXT, LASTNAME TEXT, EPREFIX TEXT, EFIRSTNAME TEXT, ELASTNAME TEXT,
  BIRTHDAY TEXT, TSex TEXT,
  P_NO TEXT, P_GROUP TEXT, P_SOI TEXT, P_STREET TEXT, P_TUMBOL TEXT, P_AMPHUR TEXT, P_PROVINCE TEXT,
  StudImage TEXT
);
