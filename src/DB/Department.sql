-- Department.mdb as plain SQLite: the list of companies (departments) that frmSwitch,
-- frmSwitchCompany and frmAdmin read. mdepID is also the name of the company's folder
-- (100\DB\AirCare.mdb) and the depID of its row in that AirCare.mdb.
CREATE TABLE multiDepartment (
    mdepID INTEGER PRIMARY KEY AUTOINCREMENT,
    mdepName TEXT
);

INSERT INTO multiDepartment (mdepID, mdepName) VALUES (100, 'My Company');
