-- AirCare.mdb at data version 6, as plain SQLite (the build runs: sqlite3 AirCare.mdb < AirCare.sql).
-- Tables, views and columns are the ones the program reads or writes; the steps of clsDataVer
-- (versions 3 to 6) are already applied. Declared types are the ones Mono.Data.Sqlite hands back
-- as the types the code expects: INTEGER (Long), DOUBLE (Double/Currency), BOOLEAN (Yes/No, 0/1),
-- DATETIME (dates, stored as text 'yyyy/MM/dd'), TEXT (Text/Memo).
-- As in Access, number and Yes/No columns start at 0: the code tests "bidID = 0", "compID <> 0",
-- "srnCardNo <> 0" on rows whose inserts leave those columns out.

-- Lookups ----------------------------------------------------------------------------------------

CREATE TABLE sysParent (
    pstID INTEGER PRIMARY KEY AUTOINCREMENT,
    pstName TEXT
);

CREATE TABLE sysChild (
    lstID INTEGER PRIMARY KEY AUTOINCREMENT,
    pstID INTEGER DEFAULT 0,
    lstName TEXT,
    lstIsActive BOOLEAN DEFAULT 0
);

CREATE TABLE DataVersion (
    VerID INTEGER PRIMARY KEY
);

CREATE TABLE FinYear (
    yearID INTEGER PRIMARY KEY AUTOINCREMENT,
    yearName VARCHAR(50)
);

CREATE TABLE Department (
    depID INTEGER PRIMARY KEY AUTOINCREMENT,
    depName TEXT,
    depAddress TEXT,
    depTaxNo TEXT,
    depLBPO_IsAuto BOOLEAN DEFAULT 0,
    depLBDC_IsAuto BOOLEAN DEFAULT 0,
    depLBBill_IsAuto BOOLEAN DEFAULT 0,
    depRBPO_IsAuto BOOLEAN DEFAULT 0,
    depRBDC_IsAuto BOOLEAN DEFAULT 0,
    depRBBill_IsAuto BOOLEAN DEFAULT 0,
    depNSPO_IsAuto BOOLEAN DEFAULT 0,
    depNSDC_IsAuto BOOLEAN DEFAULT 0,
    depNSBill_IsAuto BOOLEAN DEFAULT 0,
    depSerBill_IsAuto BOOLEAN DEFAULT 0
);

CREATE TABLE LastNo (
    lnoID INTEGER PRIMARY KEY AUTOINCREMENT,
    depID INTEGER DEFAULT 0,
    YearID INTEGER DEFAULT 0,
    lnoType_lstID INTEGER DEFAULT 0,
    lnoLastNumber INTEGER DEFAULT 0,
    lnoDescription TEXT
);

-- Users and rights -------------------------------------------------------------------------------

CREATE TABLE Modules (
    modID INTEGER PRIMARY KEY AUTOINCREMENT,
    modName TEXT
);

CREATE TABLE Profile (
    proID INTEGER PRIMARY KEY AUTOINCREMENT,
    proName TEXT
);

CREATE TABLE ProfileRights (
    proID INTEGER DEFAULT 0,
    modID INTEGER DEFAULT 0,
    prigCanAdd BOOLEAN DEFAULT 0,
    prigCanModify BOOLEAN DEFAULT 0,
    prigCanView BOOLEAN DEFAULT 0,
    prigCanDelete BOOLEAN DEFAULT 0,
    prigCanPrint BOOLEAN DEFAULT 0,
    prigCanCancel BOOLEAN DEFAULT 0
);

-- Since version 6 the login (empLogin, empPassword, proID, usrSessionID) is kept on Employee.
CREATE TABLE Employee (
    empID INTEGER PRIMARY KEY AUTOINCREMENT,
    dsgId INTEGER DEFAULT 0,
    empName TEXT,
    empAddress TEXT,
    empTelePhone TEXT,
    empEMail VARCHAR(255),
    empDob DATETIME,
    empDoj DATETIME,
    empLeavingDate DATETIME,
    empIsActive BOOLEAN DEFAULT 0,
    empLogin VARCHAR(15),
    empPassword VARCHAR(15),
    proID INTEGER DEFAULT 0,
    usrSessionID VARCHAR(20),
    shwInservice BOOLEAN DEFAULT 0
);

-- Version 6 drops LoginUser, but frmUser still reads and writes it.
CREATE TABLE LoginUser (
    usrID INTEGER PRIMARY KEY AUTOINCREMENT,
    usrName TEXT,
    usrLogin TEXT,
    usrPassword TEXT,
    usrExpiryDate DATETIME,
    proID INTEGER DEFAULT 0,
    usrIsActive BOOLEAN DEFAULT 0,
    usrSessionID VARCHAR(20)
);

-- Masters ----------------------------------------------------------------------------------------

CREATE TABLE ParentCompany (
    pcoID INTEGER PRIMARY KEY AUTOINCREMENT,
    pcoName TEXT,
    pcoAddress TEXT,
    pcoContactPerson TEXT,
    pcoTelephone TEXT,
    pcoFax TEXT,
    pcoEmail TEXT,
    pcoNotes TEXT,
    pcoBilledAmount DOUBLE DEFAULT 0,
    pcoBilledAmountPaid DOUBLE DEFAULT 0,
    pcoIsActive BOOLEAN DEFAULT 0
);

CREATE TABLE Region (
    regID INTEGER PRIMARY KEY AUTOINCREMENT,
    regName TEXT,
    regIsActive BOOLEAN DEFAULT 0
);

CREATE TABLE Tax (
    taxID INTEGER PRIMARY KEY AUTOINCREMENT,
    taxName TEXT,
    taxPercentage DOUBLE DEFAULT 0,
    taxAmount DOUBLE DEFAULT 0,
    taxAddDeduct BOOLEAN DEFAULT 0,
    taxIsActive BOOLEAN DEFAULT 0
);

CREATE TABLE Product (
    proID INTEGER PRIMARY KEY AUTOINCREMENT,
    pcoID INTEGER DEFAULT 0,
    proName TEXT,
    proCapacity_lstID INTEGER DEFAULT 0,
    proType_lstID INTEGER DEFAULT 0,
    proWarranty INTEGER DEFAULT 0,
    proStreetPrice DOUBLE DEFAULT 0,
    proServiceCharges DOUBLE DEFAULT 0,
    proGenerateCard BOOLEAN DEFAULT 0,
    proPMServiceRequired BOOLEAN DEFAULT 0,
    proIsActive BOOLEAN DEFAULT 0
);

CREATE TABLE ProductNonStock (
    nproID INTEGER PRIMARY KEY AUTOINCREMENT,
    nproName TEXT,
    nproDescription TEXT,
    nproRate DOUBLE DEFAULT 0,
    nproIsActive BOOLEAN DEFAULT 0
);

CREATE TABLE Customer (
    cusID INTEGER PRIMARY KEY AUTOINCREMENT,
    cusName TEXT,
    cusAddress TEXT,
    cusContactPerson TEXT,
    cusTelephone TEXT,
    cusFax TEXT,
    cusEmail TEXT,
    cusNotes TEXT,
    cusPriority_LstID INTEGER DEFAULT 0,
    cusType_LstID INTEGER DEFAULT 0,
    cusBilledAmount DOUBLE DEFAULT 0,
    cusBilledAmountPaid DOUBLE DEFAULT 0,
    CusIsActive BOOLEAN DEFAULT 0
);

-- Direct billing and stock maintenance orders (orhBillingType_lstID 1 and 2) ---------------------

CREATE TABLE OrderHeader (
    orhID INTEGER PRIMARY KEY AUTOINCREMENT,
    orhNumber INTEGER DEFAULT 0,
    orhDate DATETIME,
    pcoID INTEGER DEFAULT 0,
    depID INTEGER DEFAULT 0,
    cusId INTEGER DEFAULT 0,
    YearID INTEGER DEFAULT 0,
    orhBillingType_lstID INTEGER DEFAULT 0,
    orhPaymentType_lstID INTEGER DEFAULT 0,
    orhPaymentDate DATETIME,
    orhPaymentNo INTEGER DEFAULT 0,
    orhBank TEXT,
    orhAmount DOUBLE DEFAULT 0,
    orhAmountBilled DOUBLE DEFAULT 0,
    orhAmountPaid DOUBLE DEFAULT 0,
    orhBillingName TEXT,
    orhBillingAddress TEXT,
    orhDeliveryName TEXT,
    orhDeliveryAddress TEXT,
    orhRemarks TEXT,
    orhCompanyOrderNo TEXT,
    orhCancelledDate DATETIME,
    orhCancelledReason TEXT
);

CREATE TABLE OrderDetail (
    ordID INTEGER PRIMARY KEY AUTOINCREMENT,
    orhID INTEGER DEFAULT 0,
    proID INTEGER DEFAULT 0,
    ordQty INTEGER DEFAULT 0,
    ordQtyDelivered INTEGER DEFAULT 0,
    ordRate DOUBLE DEFAULT 0,
    ordAmount DOUBLE DEFAULT 0
);

CREATE TABLE ParentPayment (
    ppaID INTEGER PRIMARY KEY AUTOINCREMENT,
    orhID INTEGER DEFAULT 0,
    pcoID INTEGER DEFAULT 0,
    ppaPaymentType_lstID INTEGER DEFAULT 0,
    ppaChequeNumber TEXT,
    ppaChequeDate DATETIME,
    ppaBankName TEXT,
    ppaAmount DOUBLE DEFAULT 0,
    ppaIsCleared BOOLEAN DEFAULT 0
);

-- One row per unit (serial number), from receiving through delivery, installation and AMC.
CREATE TABLE SerialNo (
    srnID INTEGER PRIMARY KEY AUTOINCREMENT,
    proID INTEGER DEFAULT 0,
    ordID INTEGER DEFAULT 0,
    podID INTEGER DEFAULT 0,
    dcdID INTEGER DEFAULT 0,
    bidID INTEGER DEFAULT 0,
    cusID INTEGER DEFAULT 0,
    RegID INTEGER DEFAULT 0,
    iadID INTEGER DEFAULT 0,
    srnold_SrnID INTEGER DEFAULT 0,
    srnSerialNumber TEXT,
    srnCompressorNo TEXT,
    srnFanMotorNo TEXT,
    srnBrandName TEXT,
    SrnModelName TEXT,
    srnTon VARCHAR(50),
    srnCardNo INTEGER DEFAULT 0,
    srnBillingType_lstID INTEGER DEFAULT 0,
    srnWarrantyType_lstID INTEGER DEFAULT 0,
    srnParentInvoiceNo TEXT,
    srnParentInvoiceDate DATETIME,
    srnDealerlDeliveryDate DATETIME,
    srnDelivedDate DATETIME,
    srnDeliveredRemarks TEXT,
    srnInstalledDate DATETIME,
    srnInstalledRemarks TEXT,
    srnInstalledAT TEXT,
    srnInstallationName TEXT,
    srnInstallationAddress TEXT,
    srnInstallationTelephone TEXT,
    srnAmcDate DATETIME,
    srnAmcExpireDate DATETIME,
    srnAmcAmount DOUBLE DEFAULT 0,
    srnRemarks TEXT,
    srnCancelledDate DATETIME,
    srnCancelledReason TEXT
);

CREATE TABLE InstallationAddress (
    iadID INTEGER PRIMARY KEY AUTOINCREMENT,
    iadName TEXT,
    iadAddress TEXT,
    iadTelephone TEXT,
    iadFakeInstallationDate DATETIME
);

-- frmCardNo only counts rows of these two by srnID before deleting a card.
CREATE TABLE Expence (
    srnID INTEGER DEFAULT 0
);

CREATE TABLE GodownTraffic (
    srnID INTEGER DEFAULT 0
);

-- Local and retail billing (BillingType_lstID 2 and 7) -------------------------------------------

CREATE TABLE poHeader (
    pohID INTEGER PRIMARY KEY AUTOINCREMENT,
    pohNumber INTEGER DEFAULT 0,
    pohDate DATETIME,
    cusID INTEGER DEFAULT 0,
    depID INTEGER DEFAULT 0,
    YearID INTEGER DEFAULT 0,
    pohBillingType_lstID INTEGER DEFAULT 0,
    pohPaymentType_lstID INTEGER DEFAULT 0,
    pohPaymentNo INTEGER DEFAULT 0,
    pohPaymentDate DATETIME,
    pohAmount DOUBLE DEFAULT 0,
    pohBank TEXT,
    pohBillingName TEXT,
    pohBillingAddress TEXT,
    pohDeliveryName TEXT,
    pohDeliveryAddress TEXT,
    pohRemarks TEXT,
    pohCustomerOrderNo TEXT,
    pohOrderSeries TEXT,
    pohCancelledDate DATETIME,
    pohCancelledReason TEXT
);

CREATE TABLE poDetail (
    podID INTEGER PRIMARY KEY AUTOINCREMENT,
    pohID INTEGER DEFAULT 0,
    proID INTEGER DEFAULT 0,
    podQty INTEGER DEFAULT 0,
    podQtyDelivered INTEGER DEFAULT 0,
    podRate DOUBLE DEFAULT 0,
    podAmount DOUBLE DEFAULT 0
);

CREATE TABLE dcHeader (
    dchID INTEGER PRIMARY KEY AUTOINCREMENT,
    dchNumber INTEGER DEFAULT 0,
    dchDate DATETIME,
    pohID INTEGER DEFAULT 0,
    cusID INTEGER DEFAULT 0,
    depID INTEGER DEFAULT 0,
    YearID INTEGER DEFAULT 0,
    dchBillingType_lstID INTEGER DEFAULT 0,
    dchDeliveryType_LstID INTEGER DEFAULT 0,
    dchDeliveryName TEXT,
    dchDeliveryAddress TEXT,
    dchDespatchTo TEXT,
    dchThrough TEXT,
    dchDocumentThrough TEXT,
    dchForm TEXT,
    dchDCSeries TEXT,
    dchCancelledDate DATETIME,
    dchCancelledReason TEXT,
    dchCustNumber VARCHAR(25)
);

CREATE TABLE dcDetail (
    dcdID INTEGER PRIMARY KEY AUTOINCREMENT,
    dchID INTEGER DEFAULT 0,
    srnID INTEGER DEFAULT 0,
    proID INTEGER DEFAULT 0,
    podID INTEGER DEFAULT 0,
    bidID INTEGER DEFAULT 0
);

CREATE TABLE BillHeader (
    bihID INTEGER PRIMARY KEY AUTOINCREMENT,
    bihNumber INTEGER DEFAULT 0,
    bihDate DATETIME,
    dchID INTEGER DEFAULT 0,
    cusID INTEGER DEFAULT 0,
    depID INTEGER DEFAULT 0,
    YearID INTEGER DEFAULT 0,
    bihBillingType_lstID INTEGER DEFAULT 0,
    bihName TEXT,
    bihAddress TEXT,
    bihGrossAmount DOUBLE DEFAULT 0,
    bihTax DOUBLE DEFAULT 0,
    bihTaxPercent DOUBLE DEFAULT 0,
    bihAmountBilled DOUBLE DEFAULT 0,
    bihAmountPaid DOUBLE DEFAULT 0,
    bihBillSeries TEXT,
    bihCancelledDate DATETIME,
    bihCancelledReason TEXT,
    bihCustNumber VARCHAR(25)
);

CREATE TABLE BillDetails (
    bidID INTEGER PRIMARY KEY AUTOINCREMENT,
    bihID INTEGER DEFAULT 0,
    dcdID INTEGER DEFAULT 0,
    proID INTEGER DEFAULT 0,
    bidQty INTEGER DEFAULT 0,
    bidRate DOUBLE DEFAULT 0,
    bidAmount DOUBLE DEFAULT 0
);

CREATE TABLE BillDetailsOthers (
    bidoID INTEGER PRIMARY KEY AUTOINCREMENT,
    bihID INTEGER DEFAULT 0,
    nproID INTEGER DEFAULT 0,
    bidoDescription TEXT,
    bidoQty DOUBLE DEFAULT 0,
    bidoRate DOUBLE DEFAULT 0,
    bidoAmount DOUBLE DEFAULT 0
);

CREATE TABLE BillTax (
    btID INTEGER PRIMARY KEY AUTOINCREMENT,
    bihID INTEGER DEFAULT 0,
    taxID INTEGER DEFAULT 0,
    btTaxableItem TEXT,
    btTaxableAmount DOUBLE DEFAULT 0,
    btPercentage DOUBLE DEFAULT 0,
    btAmount DOUBLE DEFAULT 0
);

CREATE TABLE BillTerms (
    btcID INTEGER PRIMARY KEY AUTOINCREMENT,
    bihID INTEGER DEFAULT 0,
    btcDescription TEXT
);

-- Non-stock billing ------------------------------------------------------------------------------

CREATE TABLE poHeaderNonStock (
    npohID INTEGER PRIMARY KEY AUTOINCREMENT,
    npohNumber INTEGER DEFAULT 0,
    npohDate DATETIME,
    cusID INTEGER DEFAULT 0,
    depID INTEGER DEFAULT 0,
    YearID INTEGER DEFAULT 0,
    npohBillingType_lstID INTEGER DEFAULT 0,
    npohPaymentType_lstID INTEGER DEFAULT 0,
    npohPaymentNo INTEGER DEFAULT 0,
    npohPaymentDate DATETIME,
    npohAmount DOUBLE DEFAULT 0,
    npohBank TEXT,
    npohBillingName TEXT,
    npohBillingAddress TEXT,
    npohDeliveryName TEXT,
    npohDeliveryAddress TEXT,
    npohRemarks TEXT,
    npohOrderSeries TEXT,
    npohCancelledDate DATETIME,
    npohCancelledReason TEXT
);

CREATE TABLE poDetailNonStock (
    npodID INTEGER PRIMARY KEY AUTOINCREMENT,
    npohID INTEGER DEFAULT 0,
    nproID INTEGER DEFAULT 0,
    npodDescription TEXT,
    npodQty INTEGER DEFAULT 0,
    npodQtyDelivered INTEGER DEFAULT 0,
    npodRate DOUBLE DEFAULT 0,
    npodAmount DOUBLE DEFAULT 0
);

CREATE TABLE dcHeaderNonStock (
    ndchID INTEGER PRIMARY KEY AUTOINCREMENT,
    ndchNumber INTEGER DEFAULT 0,
    ndchDate DATETIME,
    npohID INTEGER DEFAULT 0,
    cusID INTEGER DEFAULT 0,
    depID INTEGER DEFAULT 0,
    YearID INTEGER DEFAULT 0,
    ndchBillingType_lstID INTEGER DEFAULT 0,
    ndchDeliveryName TEXT,
    ndchDeliveryAddress TEXT,
    ndchDespatchTo TEXT,
    ndchThrough TEXT,
    ndchDocumentThrough TEXT,
    ndchForm TEXT,
    ndchDCSeries TEXT,
    ndchCancelledDate DATETIME,
    ndchCancelledReason TEXT,
    ndchCustNumber VARCHAR(25)
);

CREATE TABLE dcDetailNonStock (
    ndcdID INTEGER PRIMARY KEY AUTOINCREMENT,
    ndchID INTEGER DEFAULT 0,
    nproID INTEGER DEFAULT 0,
    npodID INTEGER DEFAULT 0,
    nBidID INTEGER DEFAULT 0,
    ndcdDeliveredQty INTEGER DEFAULT 0,
    ndcdBilledQty INTEGER DEFAULT 0
);

CREATE TABLE BillHeaderNonStock (
    nbihID INTEGER PRIMARY KEY AUTOINCREMENT,
    nbihNumber INTEGER DEFAULT 0,
    nbihDate DATETIME,
    nDchID INTEGER DEFAULT 0,
    cusID INTEGER DEFAULT 0,
    depID INTEGER DEFAULT 0,
    YearID INTEGER DEFAULT 0,
    nbihBillingType_lstID INTEGER DEFAULT 0,
    nbihName TEXT,
    nbihAddress TEXT,
    nbihGrossAmount DOUBLE DEFAULT 0,
    nbihTax DOUBLE DEFAULT 0,
    nbihTaxPercent DOUBLE DEFAULT 0,
    nbihAmountBilled DOUBLE DEFAULT 0,
    nbihAmountPaid DOUBLE DEFAULT 0,
    nbihBillSeries TEXT,
    nbihCancelledDate DATETIME,
    nbihCancelledReason TEXT,
    nbihCustNumber VARCHAR(25)
);

CREATE TABLE BillDetailsNonStock (
    nbidID INTEGER PRIMARY KEY AUTOINCREMENT,
    nbihID INTEGER DEFAULT 0,
    ndcdID INTEGER DEFAULT 0,
    nproID INTEGER DEFAULT 0,
    nbidQty INTEGER DEFAULT 0,
    nbidRate DOUBLE DEFAULT 0,
    nbidAmount DOUBLE DEFAULT 0
);

CREATE TABLE BillTaxNonStock (
    nbtID INTEGER PRIMARY KEY AUTOINCREMENT,
    nbihID INTEGER DEFAULT 0,
    taxID INTEGER DEFAULT 0,
    nbtTaxableItem TEXT,
    nbtTaxableAmount DOUBLE DEFAULT 0,
    nbtPercentage DOUBLE DEFAULT 0,
    nbtAmount DOUBLE DEFAULT 0
);

CREATE TABLE BillTermsNonStock (
    btcnID INTEGER PRIMARY KEY AUTOINCREMENT,
    nbihID INTEGER DEFAULT 0,
    btcnDescription TEXT
);

-- Service ----------------------------------------------------------------------------------------

CREATE TABLE BillHeaderService (
    bhsID INTEGER PRIMARY KEY AUTOINCREMENT,
    bhsNumber INTEGER DEFAULT 0,
    bhsDate DATETIME,
    cusID INTEGER DEFAULT 0,
    depID INTEGER DEFAULT 0,
    YearID INTEGER DEFAULT 0,
    bhsBillingType_lstID INTEGER DEFAULT 0,
    bhsBillingName TEXT,
    bhsBillingAddress TEXT,
    bhsGrossAmount DOUBLE DEFAULT 0,
    bhsTax DOUBLE DEFAULT 0,
    bhsAmountBilled DOUBLE DEFAULT 0,
    bhsAmountPaid DOUBLE DEFAULT 0,
    bhsBillSeries TEXT,
    bhsCancelledDate DATETIME,
    bhsCancelledReason TEXT
);

CREATE TABLE BillDetailService (
    bdsID INTEGER PRIMARY KEY AUTOINCREMENT,
    bhsID INTEGER DEFAULT 0,
    nproID INTEGER DEFAULT 0,
    bdsDescription TEXT,
    bdsQty INTEGER DEFAULT 0,
    bdsRate DOUBLE DEFAULT 0,
    bdsAmount DOUBLE DEFAULT 0
);

CREATE TABLE BillTaxService (
    btsID INTEGER PRIMARY KEY AUTOINCREMENT,
    bhsID INTEGER DEFAULT 0,
    taxID INTEGER DEFAULT 0,
    btsTaxableItem TEXT,
    btsTaxableAmount DOUBLE DEFAULT 0,
    btsPercentage DOUBLE DEFAULT 0,
    btsAmount DOUBLE DEFAULT 0
);

CREATE TABLE BillTermsService (
    btcsID INTEGER PRIMARY KEY AUTOINCREMENT,
    bhsID INTEGER DEFAULT 0,
    btcsDescription TEXT
);

CREATE TABLE Complain (
    compID INTEGER PRIMARY KEY AUTOINCREMENT,
    compNumber INTEGER DEFAULT 0,
    compDate DATETIME,
    cusID INTEGER DEFAULT 0,
    srnID INTEGER DEFAULT 0,
    compCardNo INTEGER DEFAULT 0,
    compPreviousComplainNo INTEGER DEFAULT 0,
    compName TEXT,
    compAddress TEXT,
    compTelNo TEXT,
    compPersonCalled TEXT,
    compComplainType TEXT,
    compRemarks TEXT,
    compInWarrenty BOOLEAN DEFAULT 0
);

-- compID 0: a service of a card; otherwise a complaint.
CREATE TABLE ServiceReminder (
    svrID INTEGER PRIMARY KEY AUTOINCREMENT,
    cusID INTEGER DEFAULT 0,
    srnID INTEGER DEFAULT 0,
    compID INTEGER DEFAULT 0,
    svrDate DATETIME
);

CREATE TABLE ServiceHistory (
    svhID INTEGER PRIMARY KEY AUTOINCREMENT,
    svhDate DATETIME,
    cusID INTEGER DEFAULT 0,
    srnID INTEGER DEFAULT 0,
    compID INTEGER DEFAULT 0,
    svhAssignedDate DATETIME,
    svhAssigned_empID INTEGER DEFAULT 0,
    svhCompletedDate DATETIME,
    svhCompleted_EmpID INTEGER DEFAULT 0,
    svhRemarks TEXT,
    svhPendingReason TEXT,
    svhRecordNo TEXT,
    svhTemp VARCHAR(50)
);

-- Payments ---------------------------------------------------------------------------------------

-- payBillType (frmCustomerPayment): 1 local, 2 non-stock, 3 service, 7 retail; bihID is the bill
-- of that kind.
CREATE TABLE Payment (
    payID INTEGER PRIMARY KEY AUTOINCREMENT,
    cusID INTEGER DEFAULT 0,
    bihID INTEGER DEFAULT 0,
    payBillType INTEGER DEFAULT 0,
    payDate DATETIME,
    payPaymentType_lstID INTEGER DEFAULT 0,
    payChequeNumber TEXT,
    payChequeDate DATETIME,
    payBankName TEXT,
    payAmount DOUBLE DEFAULT 0,
    payIsCleared BOOLEAN DEFAULT 0
);

-- Settings and registration (data version 5) -----------------------------------------------------

CREATE TABLE SystemSettingsParent (
    sspID INTEGER PRIMARY KEY AUTOINCREMENT,
    sspName VARCHAR(255)
);

CREATE TABLE SystemSettingsChild (
    sscID INTEGER PRIMARY KEY AUTOINCREMENT,
    sspID INTEGER DEFAULT 0,
    sscText1 VARCHAR(255), sscText2 VARCHAR(255), sscText3 VARCHAR(255), sscText4 VARCHAR(255),
    sscText5 VARCHAR(255), sscText6 VARCHAR(255), sscText7 VARCHAR(255), sscText8 VARCHAR(255),
    sscText9 VARCHAR(255), sscText10 VARCHAR(255),
    sscNumber1 DOUBLE, sscNumber2 DOUBLE, sscNumber3 DOUBLE, sscNumber4 DOUBLE, sscNumber5 DOUBLE,
    sscNumber6 DOUBLE, sscNumber7 DOUBLE, sscNumber8 DOUBLE, sscNumber9 DOUBLE, sscNumber10 DOUBLE,
    sscDate1 DATETIME, sscDate2 DATETIME, sscDate3 DATETIME, sscDate4 DATETIME, sscDate5 DATETIME,
    sscDate6 DATETIME, sscDate7 DATETIME, sscDate8 DATETIME, sscDate9 DATETIME, sscDate10 DATETIME,
    sscYesNo1 BOOLEAN DEFAULT 0, sscYesNo2 BOOLEAN DEFAULT 0, sscYesNo3 BOOLEAN DEFAULT 0,
    sscYesNo4 BOOLEAN DEFAULT 0, sscYesNo5 BOOLEAN DEFAULT 0, sscYesNo6 BOOLEAN DEFAULT 0,
    sscYesNo7 BOOLEAN DEFAULT 0, sscYesNo8 BOOLEAN DEFAULT 0, sscYesNo9 BOOLEAN DEFAULT 0,
    sscYesNo10 BOOLEAN DEFAULT 0
);

CREATE TABLE LicensedTo (
    licID INTEGER PRIMARY KEY AUTOINCREMENT,
    licName VARCHAR(255),
    licContactPerson VARCHAR(255),
    licAddress VARCHAR(255),
    licTelephone VARCHAR(255),
    licEmail VARCHAR(255),
    licwebsite VARCHAR(255),
    licMobile VARCHAR(255),
    licRegistrationDate DATETIME,
    licNotes VARCHAR(255)
);

CREATE TABLE Registration (
    regID INTEGER PRIMARY KEY AUTOINCREMENT,
    regDate DATETIME,
    regTypeID INTEGER,
    regtext VARCHAR(255)
);

-- Report views (as data version 4 defines them) --------------------------------------------------

CREATE VIEW AMC_Letter AS
SELECT Customer.cusName, Customer.cusAddress, Customer.cusTelephone, SerialNo.SrnModelName,
       SerialNo.srnBrandName, SerialNo.srnTon, SerialNo.srnSerialNumber, SerialNo.srnCardNo,
       SerialNo.srnAmcExpireDate, Department.depName, Department.depAddress, SerialNo.srnAmcAmount,
       SerialNo.srnID, SerialNo.srnCancelledDate
FROM (((Customer LEFT JOIN SerialNo ON Customer.cusID = SerialNo.cusID)
      LEFT JOIN OrderDetail ON SerialNo.ordID = OrderDetail.ordID)
      LEFT JOIN OrderHeader ON OrderDetail.orhID = OrderHeader.orhID)
      LEFT JOIN Department ON OrderHeader.depID = Department.depID;

-- Two pcoName columns: the order's company first, then the product's (PC_Product).
CREATE VIEW DB_Order AS
SELECT OrderHeader.orhNumber, OrderHeader.orhCompanyOrderNo, OrderHeader.orhDate,
       OrderHeader.orhBillingName, OrderHeader.orhBillingAddress, OrderHeader.orhDeliveryName,
       OrderHeader.orhDeliveryAddress, ParentCompany.pcoName, ParentCompany.pcoAddress,
       PC_Product.pcoName, Product.proName, sysChild.lstName, OrderDetail.ordQty,
       OrderDetail.ordRate, OrderDetail.ordAmount, OrderHeader.orhPaymentDate,
       OrderHeader.orhAmount, OrderHeader.orhBank, OrderHeader.orhPaymentNo,
       OrderHeader.orhCancelledDate, Department.depName, Department.depAddress,
       OrderHeader.orhAmountBilled, OrderHeader.orhID
FROM (((((OrderHeader LEFT JOIN OrderDetail ON OrderHeader.orhID = OrderDetail.orhID)
      LEFT JOIN ParentCompany ON OrderHeader.pcoID = ParentCompany.pcoID)
      LEFT JOIN Product ON OrderDetail.proID = Product.proID)
      LEFT JOIN ParentCompany AS PC_Product ON Product.pcoID = PC_Product.pcoID)
      LEFT JOIN sysChild ON Product.proCapacity_lstID = sysChild.lstID)
      LEFT JOIN Department ON OrderHeader.depID = Department.depID;

-- Complaint visits take name, address and phone from Complain, service visits from SerialNo.
CREATE VIEW CALL_SLIP AS
SELECT * FROM (
    SELECT ServiceHistory.svhAssignedDate, Employee.empName, Complain.compNumber AS CompNo,
           SerialNo.srnCardNo, Complain.compName AS Name, Complain.compAddress AS Address,
           Complain.compTelNo AS Telephone, Complain.compComplainType, ServiceHistory.svhID,
           ServiceHistory.svhCompletedDate, Complain.compRemarks AS Remarks,
           ServiceHistory.svhPendingReason
    FROM ((ServiceHistory LEFT JOIN Complain ON ServiceHistory.compID = Complain.compID)
          LEFT JOIN Employee ON ServiceHistory.svhAssigned_empID = Employee.empID)
          LEFT JOIN SerialNo ON ServiceHistory.srnID = SerialNo.srnID
    WHERE ServiceHistory.compID <> 0
    UNION
    SELECT ServiceHistory.svhAssignedDate, Employee.empName, '' AS CompNo, SerialNo.srnCardNo,
           SerialNo.srnInstallationName AS Name, SerialNo.srnInstallationAddress AS Address,
           SerialNo.srnInstallationTelephone AS Telephone, '' AS compComplainType,
           ServiceHistory.svhID, ServiceHistory.svhCompletedDate, '' AS Remarks,
           ServiceHistory.svhPendingReason
    FROM (ServiceHistory LEFT JOIN SerialNo ON ServiceHistory.srnID = SerialNo.srnID)
          LEFT JOIN Employee ON ServiceHistory.svhAssigned_empID = Employee.empID
    WHERE ServiceHistory.compID = 0
) A
ORDER BY svhAssignedDate, empName;

CREATE VIEW [DB-InstallationReprt] AS
SELECT OrderHeader.orhBillingName, OrderHeader.orhBillingAddress, Customer.cusTelephone,
       SerialNo.srnParentInvoiceNo, SerialNo.srnParentInvoiceDate, Product.proName,
       SerialNo.srnSerialNumber, SerialNo.srnInstalledDate, Department.depName,
       Department.depAddress, SerialNo.srnCardNo, SerialNo.srnID
FROM ((((SerialNo LEFT JOIN OrderDetail ON SerialNo.ordID = OrderDetail.ordID)
      LEFT JOIN OrderHeader ON OrderDetail.orhID = OrderHeader.orhID)
      LEFT JOIN Department ON OrderHeader.depID = Department.depID)
      LEFT JOIN Customer ON OrderHeader.cusId = Customer.cusID)
      LEFT JOIN Product ON SerialNo.proID = Product.proID
WHERE OrderHeader.orhBillingType_lstID = 1;

CREATE VIEW [LB-RB-InstallationReport] AS
SELECT poHeader.pohBillingName, poHeader.pohBillingAddress, Customer.cusTelephone,
       SerialNo.srnParentInvoiceNo, SerialNo.srnParentInvoiceDate, Product.proName,
       SerialNo.srnSerialNumber, SerialNo.srnInstalledDate, Department.depName,
       Department.depAddress, SerialNo.srnCardNo, SerialNo.srnID, poHeader.pohBillingType_lstID
FROM ((((SerialNo LEFT JOIN Product ON SerialNo.proID = Product.proID)
      LEFT JOIN poDetail ON SerialNo.podID = poDetail.podID)
      LEFT JOIN poHeader ON poDetail.pohID = poHeader.pohID)
      LEFT JOIN Customer ON poHeader.cusID = Customer.cusID)
      LEFT JOIN Department ON poHeader.depID = Department.depID;

-- Rows the program needs to start ----------------------------------------------------------------

INSERT INTO DataVersion (VerID) VALUES (6);

-- ObjectForm.esysParent
INSERT INTO sysParent (pstID, pstName) VALUES
    (3, 'Warranty Type'),
    (20, 'Complaint Type'),
    (22, 'Capacity'),
    (23, 'Payment Mode'),
    (26, 'Stock Type'),
    (27, 'Customer Priority'),
    (28, 'Customer Type');

-- frmInstallationDetails gives every unit it installs warranty type 5.
INSERT INTO sysChild (lstID, pstID, lstName, lstIsActive) VALUES (5, 3, 'Warranty', 1);

-- Financial year 2026-04-01 to 2027-03-31, named as frmAddFinYear names years. Its ID is 6, the
-- year ObjectForm.comm_lw_YearID starts on.
INSERT INTO FinYear (yearID, yearName) VALUES (6, '2026-2027');

-- ObjectForm.comm_lw_depID starts on department 100.
INSERT INTO Department (depID, depName) VALUES (100, 'My Company');

-- ObjectForm.eLastNo, for department 100 and year 6; descriptions as the forms write them.
INSERT INTO LastNo (depID, YearID, lnoType_lstID, lnoLastNumber, lnoDescription) VALUES
    (100, 6, 1, 0, 'Complaint'),
    (100, 6, 2, 0, 'Direct Billing - Order Form'),
    (100, 6, 3, 0, 'Local Billing - Order Form'),
    (100, 6, 4, 0, 'Local Billing - Purchase Order'),
    (100, 6, 5, 0, 'Local Billing - Delivery Challan'),
    (100, 6, 6, 0, 'Local Billing - Bill'),
    (100, 6, 7, 0, 'CardNo'),
    (100, 6, 8, 0, 'Non - Stock - Purchase Order'),
    (100, 6, 9, 0, 'Non - Stock - Delivery Challan'),
    (100, 6, 10, 0, 'Non - Stock - Bill'),
    (100, 6, 11, 0, 'Service Bill'),
    (100, 6, 12, 0, 'Retail Billing - Purchase Order'),
    (100, 6, 13, 0, 'Retail Billing - Delivery Challan'),
    (100, 6, 14, 0, 'Retail Billing - Bill');

-- ObjectForm.eModules; 3, 41, 45 and 46 carry the names the data-version steps give them.
INSERT INTO Modules (modID, modName) VALUES
    (1, 'Employee'),
    (2, 'Parent Company'),
    (3, 'Parameter'),
    (4, 'Product'),
    (5, 'Customer'),
    (6, 'Tax'),
    (7, 'Direct Billing - Order'),
    (8, 'Direct Billing - Receiving'),
    (9, 'Direct Billing - Installation'),
    (10, 'Stock Maintenance - Order'),
    (11, 'Stock Maintenance - Receiving'),
    (12, 'Stock Maintenance - Check Stock'),
    (13, 'Local Billing - Purchase Order'),
    (14, 'Local Billing - Delivery Challan'),
    (15, 'Local Billing - Bill'),
    (16, 'Local Billing - Installation'),
    (17, 'Retail Billing - Purchase Order'),
    (18, 'Retail Billing - Delivery Challan'),
    (19, 'Retail Billing - Bill'),
    (20, 'Retail Billing - Installation'),
    (21, 'Non-Stock Product'),
    (22, 'Non - Stock - Purchase Order'),
    (23, 'Non - Stock - Delivery Challan'),
    (24, 'Non - Stock - Bill'),
    (25, 'Customer Payment'),
    (26, 'Uncleared Cheques'),
    (27, 'Parent Payment'),
    (28, 'Service - Complaint'),
    (29, 'Service - Assign'),
    (30, 'Service - Solved'),
    (31, 'Service - New AMC'),
    (32, 'Service - Renew AMC'),
    (33, 'Service - Card No'),
    (34, 'Service - Bill'),
    (35, 'Reports'),
    (36, 'Dashboard'),
    (37, 'Tools - Backup'),
    (38, 'Tools - Restore'),
    (39, 'Tools - Switch Company'),
    (40, 'Tools - Switch Year'),
    (41, 'Tools - Settings - Control Panel'),
    (42, 'Tools - Add Financial Year'),
    (43, 'Profile'),
    (44, 'User'),
    (45, 'Tools - Settings - Register To'),
    (46, 'Force Logout');

INSERT INTO Profile (proID, proName) VALUES (1, 'Administrator');

-- Profile 1 gets every right on every module.
INSERT INTO ProfileRights (proID, modID, prigCanAdd, prigCanModify, prigCanView, prigCanDelete,
                           prigCanPrint, prigCanCancel)
SELECT 1, modID, 1, 1, 1, 1, 1, 1 FROM Modules ORDER BY modID;

-- The administrator that data version 6 adds: designation 193, profile 1, active, in service.
-- ModLogin.wf_Login compares empLogin and empPassword as stored (plain text).
INSERT INTO Employee (empID, dsgId, empIsActive, empName, empLogin, empPassword, proID, shwInservice)
VALUES (1, 193, 1, 'Admin', 'Admin', 'demo', 1, 1);

-- Settings rows of data version 5.
INSERT INTO SystemSettingsParent (sspID, sspName) VALUES
    (1, 'DMS'), (2, 'Attachment'), (3, 'Attachment(S)'), (4, 'Link'), (5, 'Backup');
INSERT INTO SystemSettingsChild (sscID, sspID, sscYesNo1, sscYesNo2, sscYesNo3) VALUES (1, 1, 1, 0, 0);
INSERT INTO SystemSettingsChild (sscID, sspID) VALUES (2, 2), (3, 3), (4, 4), (5, 5);
