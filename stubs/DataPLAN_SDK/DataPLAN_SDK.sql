-- Host tables of the SDK stand-in: banks, people, default features and the totals paid that
-- plug-ins report. No rows: a run puts its own data in.
CREATE TABLE Common_DataPLAN_Bank (Id INTEGER PRIMARY KEY AUTOINCREMENT, NameComplete TEXT, PreviousBalance DOUBLE DEFAULT 0);
CREATE TABLE People (Id INTEGER PRIMARY KEY AUTOINCREMENT, EntityName TEXT, EntityDescription TEXT, IdFlow INTEGER, NameComplete TEXT, IsTrashed INTEGER DEFAULT 0);
CREATE TABLE Feature_Entity_Default (IdFeature INTEGER PRIMARY KEY AUTOINCREMENT, EntityName TEXT, Name TEXT, IdType INTEGER, FeatureValue TEXT);
CREATE TABLE ContabilityTotalPayment (IdDocument INTEGER, EntityName TEXT, SubEntityType INTEGER, TotalPayment DOUBLE, PRIMARY KEY (IdDocument, EntityName, SubEntityType));
