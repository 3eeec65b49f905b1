-- Stand-in schema of the time-clock databases, for the stand-in of the Jet OLE DB provider
-- (stubs/OleDb.vb). The main database, <Root>/Database/TPData.mdb, needs tblCompany; each pay
-- period's <Root>/<company>/<period>/tpData.mdb needs tblSystem, tblProfile and tblTotals.
-- Dates are written as 'yyyy-MM-dd HH:mm:ss'; totals are in minutes; Active is 1 or 0.
CREATE TABLE tblCompany (idxCompany INTEGER PRIMARY KEY, NameCompany TEXT);
CREATE TABLE tblSystem (StartDatePeriod DATETIME, EndDatePeriod DATETIME);
CREATE TABLE tblProfile (idxProfile INTEGER PRIMARY KEY, ptrCompany INTEGER, NameLong TEXT, AltID TEXT, Active BOOLEAN);
CREATE TABLE tblTotals (ptrProfile INTEGER, RegularTotal DOUBLE, OT1 DOUBLE, OT2 DOUBLE, VacTotal DOUBLE, HolTotal DOUBLE, SickTotal DOUBLE);
