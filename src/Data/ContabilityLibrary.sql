-- The plug-in's own tables (column name = caption of Data/Payment.Designer.vb and
-- Data/DocumentExtra.Designer.vb); Id is numbered by the archive. A document number is a number
-- (GetLastNumber takes the highest), though any text is kept as it is.
CREATE TABLE Card (Id INTEGER PRIMARY KEY AUTOINCREMENT, IdBank INTEGER, CardNumber TEXT, NameComplete TEXT, BankNameComplete TEXT);
CREATE TABLE Payment (Id INTEGER PRIMARY KEY AUTOINCREMENT, IdFlow INTEGER, DateInsert DATETIME, DatePayment DATETIME, IdPaymentType INTEGER, Description TEXT, IdDocument INTEGER, IdBank INTEGER DEFAULT 0, IdCard INTEGER, Import DOUBLE, SubEntityDescription TEXT, SubEntityType INTEGER, EntityDescription TEXT, EntityName TEXT, EntityInfo TEXT, PaymentNote TEXT, IdPayment INTEGER);
CREATE TABLE PaymentCard (IdCard INTEGER, DateClosed DATETIME, IdPayment INTEGER);
CREATE TABLE DocumentExtra (Id INTEGER PRIMARY KEY AUTOINCREMENT, DocumentNumber INTEGER, DocumentDate DATETIME, PeopleName TEXT, IsTrashed BOOLEAN DEFAULT 0, Reference TEXT, IdFlow INTEGER, TotalIva DOUBLE);
CREATE TABLE DocumentExtra_History (Id INTEGER, DocumentNumber TEXT, DocumentDate DATETIME, PeopleName TEXT, IsTrashed BOOLEAN, Reference TEXT, IdFlow INTEGER, TotalIva DOUBLE, HistoryUser TEXT, HistoryDate DATETIME, HistoryIdAction INTEGER, HistoryAction TEXT);
CREATE TABLE DocumentExtra_Feature (IdDocument INTEGER, IdFeature TEXT, FeatureValue TEXT);
