-- Enterprise database: every table, view and start-up seed row, loaded unchanged into SQLite (DB/data.db) and MariaDB (server edition).

-- ---------------------------------------------------------------- settings, users, rights
CREATE TABLE AppCfg (
    isAutoShowMNT_ITEM INTEGER
);
CREATE TABLE DB (
    Server TEXT,
    Database TEXT,
    User TEXT,
    Password TEXT,
    isPool INTEGER
);
CREATE TABLE SN (
    LicenseTo TEXT,
    Serial TEXT
);
CREATE TABLE Language (
    current VARCHAR(10),
    Height INTEGER,
    Width INTEGER
);
CREATE TABLE Login (
    Username VARCHAR(255) PRIMARY KEY,
    Password TEXT,
    Owner TEXT,
    EmpID TEXT,
    AllowMaxLevel INTEGER
);
CREATE TABLE RightAPP (
    Username VARCHAR(255) PRIMARY KEY,
    ref_branch INTEGER DEFAULT 0,
    user INTEGER DEFAULT 0
);
CREATE TABLE RightPIM (
    Username VARCHAR(255) PRIMARY KEY,
    Info_Education INTEGER DEFAULT 0,
    Info_EmergencyContact INTEGER DEFAULT 0,
    Info_FileAttach INTEGER DEFAULT 0,
    Info_License INTEGER DEFAULT 0,
    Info_Personel INTEGER DEFAULT 0,
    Info_ReportTo INTEGER DEFAULT 0,
    Info_WorkExp INTEGER DEFAULT 0,
    Ref_PIM_Currency INTEGER DEFAULT 0,
    Ref_PIM_Department INTEGER DEFAULT 0,
    Ref_PIM_Income INTEGER DEFAULT 0,
    Ref_PIM_MilitaryStatus INTEGER DEFAULT 0,
    Ref_PIM_Nationality INTEGER DEFAULT 0,
    Ref_PIM_PayGrade INTEGER DEFAULT 0,
    Ref_PIM_Position INTEGER DEFAULT 0,
    Ref_PIM_Race INTEGER DEFAULT 0,
    Ref_PIM_Relation INTEGER DEFAULT 0,
    Ref_PIM_MaritalStatus INTEGER DEFAULT 0,
    Ref_PIM_NamePrefix INTEGER DEFAULT 0,
    Ref_PIM_Religion INTEGER DEFAULT 0,
    Ref_PIM_ReportMethod INTEGER DEFAULT 0
);
CREATE TABLE RightRef (
    Username VARCHAR(255) PRIMARY KEY,
    fmShowSystemLOG INTEGER DEFAULT 0,
    ref_dept INTEGER DEFAULT 0,
    ref_part INTEGER DEFAULT 0,
    sys_company INTEGER DEFAULT 0,
    sys_license INTEGER DEFAULT 0
);
-- the document number series of drarobex.getRunNumber (HR, CT, RC, IV, SCH, account types ...)
CREATE TABLE RunNumber (
    id VARCHAR(50) PRIMARY KEY,
    num INTEGER
);
CREATE TABLE HistLog (
    ID VARCHAR(255),
    LogDate DATETIME,
    Module TEXT,
    TargetID TEXT,
    ActionDetail TEXT,
    ActionBy TEXT,
    ActionByMachine TEXT
);
CREATE TABLE HistLogSetting (
    ID VARCHAR(255),
    LogDate DATETIME,
    Module TEXT,
    TargetID TEXT,
    Action TEXT,
    ActionBy TEXT,
    ActionByMachine TEXT
);

-- ---------------------------------------------------------------- company
CREATE TABLE Company (
    Name TEXT,
    NameENG TEXT,
    RegisterID TEXT,
    MailPrimary TEXT,
    WebSite TEXT,
    VAT DOUBLE,
    HoldingTax DOUBLE,
    mainCurrency TEXT,
    mainBranch VARCHAR(255)
);
CREATE TABLE CompanyBranch (
    branchID VARCHAR(255) PRIMARY KEY,
    branchName TEXT,
    Address TEXT,
    AddressENG TEXT,
    Province TEXT,
    Country TEXT,
    ZipCode TEXT,
    Phone TEXT,
    Fax TEXT,
    SsoSiteCode TEXT,
    TaxSiteCode TEXT
);

-- ---------------------------------------------------------------- reference tables
CREATE TABLE Currency (
    ID INTEGER PRIMARY KEY,
    Name TEXT,
    `Desc` TEXT
);
CREATE TABLE EmploymentStatus (
    id VARCHAR(255) PRIMARY KEY,
    name TEXT
);
CREATE TABLE HrDept (
    deptID VARCHAR(255) PRIMARY KEY,
    deptName TEXT,
    deptRemark TEXT
);
CREATE TABLE HrSection (
    deptID VARCHAR(255),
    sectionName TEXT
);
CREATE TABLE Income (
    ID INTEGER PRIMARY KEY,
    Name TEXT
);
CREATE TABLE MaritalStatus (
    ID INTEGER PRIMARY KEY,
    Name TEXT
);
CREATE TABLE MilitaryStatus (
    ID INTEGER PRIMARY KEY,
    Name TEXT,
    tDesc TEXT
);
CREATE TABLE NamePrefix (
    ID INTEGER PRIMARY KEY,
    Name TEXT
);
CREATE TABLE Nationality (
    ID INTEGER PRIMARY KEY,
    Name TEXT
);
CREATE TABLE PayGrade (
    ID INTEGER PRIMARY KEY,
    Name TEXT,
    MinMoney DOUBLE,
    MaxMoney DOUBLE
);
CREATE TABLE Position (
    ID INTEGER PRIMARY KEY,
    Name TEXT
);
CREATE TABLE Race (
    ID INTEGER PRIMARY KEY,
    Name TEXT
);
CREATE TABLE Relation (
    ID INTEGER PRIMARY KEY,
    Name TEXT
);
CREATE TABLE Religion (
    ID INTEGER PRIMARY KEY,
    Name TEXT
);
CREATE TABLE ReportMethod (
    ID INTEGER PRIMARY KEY,
    Name TEXT
);
CREATE TABLE ref_acc_type (
    ID VARCHAR(255) PRIMARY KEY,
    Name TEXT
);
CREATE TABLE Ref_Customer (
    custID VARCHAR(255) PRIMARY KEY,
    custName TEXT,
    taxID TEXT,
    Addr TEXT,
    AddrShipTo TEXT,
    isShipSameAddr INTEGER,
    Province TEXT,
    Country TEXT,
    ZipCode TEXT,
    Phone TEXT,
    Fax TEXT,
    Mail TEXT,
    WebSite TEXT,
    contactName TEXT,
    contactPosition TEXT,
    ContactInfo TEXT,
    mgrInfo TEXT,
    BillCondition TEXT,
    ChequeCondition TEXT,
    CreditAmount DOUBLE,
    CreditDay INTEGER,
    FirstContactDate DATETIME,
    Grade TEXT,
    Remark TEXT
);
CREATE TABLE Ref_Employee (
    ID VARCHAR(255) PRIMARY KEY,
    Name TEXT,
    position TEXT,
    Phone TEXT,
    Mail TEXT
);
CREATE TABLE Ref_Product (
    PartID VARCHAR(255) PRIMARY KEY,
    ProdID TEXT,
    PartName TEXT,
    Category INTEGER,
    CategoryName TEXT,
    UnitID TEXT,
    UnitName TEXT,
    PricePerUnit DOUBLE,
    Qty DOUBLE,
    MinStock DOUBLE,
    EOQ DOUBLE,
    LeadTime INTEGER,
    ABC TEXT,
    ActionEvery INTEGER,
    isAdjust INTEGER,
    isCheck INTEGER,
    isReplace INTEGER,
    isBOI INTEGER,
    isEffectEnv INTEGER,
    isFromRework INTEGER,
    IsConsignment INTEGER,
    Supplier1 TEXT,
    Supplier2 TEXT,
    Supplier3 TEXT,
    Remark TEXT
);
CREATE TABLE MntRefCategory (
    ID INTEGER PRIMARY KEY,
    Name TEXT
);
CREATE TABLE MntRefUnit (
    ID VARCHAR(255) PRIMARY KEY,
    Name TEXT
);
CREATE TABLE MntRefVendor (
    ID VARCHAR(255) PRIMARY KEY,
    Name TEXT
);
CREATE TABLE MntAssetPartAlter (
    ID INTEGER PRIMARY KEY,
    MainPartID VARCHAR(255),
    mainPartName TEXT,
    Name TEXT,
    vendorID VARCHAR(255),
    VendorName TEXT,
    Price DOUBLE,
    Remark TEXT
);
CREATE TABLE MntBomAsset (
    ID VARCHAR(255)
);
CREATE TABLE MntSpareStock (
    ID VARCHAR(255)
);
CREATE TABLE MntStock (
    partID VARCHAR(255)
);
CREATE TABLE MntWO (
    JobID VARCHAR(255) PRIMARY KEY,
    WoStatus INTEGER,
    WrkID VARCHAR(255),
    PlantID VARCHAR(255)
);

-- ---------------------------------------------------------------- employees
CREATE TABLE HrEmp (
    ID VARCHAR(255) PRIMARY KEY,
    EmpID TEXT,
    isActive INTEGER,
    NamePrefix INTEGER,
    NamePrefixName TEXT,
    name TEXT,
    FirstName TEXT,
    MiddleName TEXT,
    LastName TEXT,
    FirstNameENG TEXT,
    MiddleNameENG TEXT,
    LastNameENG TEXT,
    NickName TEXT,
    Gender TEXT,
    BirthDate DATETIME,
    bloodGroup TEXT,
    MaritalStatus INTEGER,
    MilitaryStatus INTEGER,
    Nationality INTEGER,
    Race INTEGER,
    Religion INTEGER,
    SSN TEXT,
    SIN TEXT,
    OtherID TEXT,
    DrivingID TEXT,
    DrivingExpire DATETIME,
    IsCarOwner INTEGER,
    IsSmoker INTEGER,
    IsCrime INTEGER,
    Crime TEXT,
    EmpLevel TEXT,
    Mail TEXT,
    Phone TEXT,
    Extension TEXT,
    ContactAdress TEXT,
    ContactProvince TEXT,
    ContactZipCode TEXT,
    branch VARCHAR(255),
    department VARCHAR(255),
    departmentName TEXT,
    section VARCHAR(255),
    sectionName TEXT,
    Position TEXT,
    positionName TEXT,
    employmentStatus VARCHAR(255),
    WorkShift VARCHAR(255),
    PayGrade INTEGER,
    Currency INTEGER,
    PayMethod TEXT,
    PayToBank TEXT,
    PayToBankAccount TEXT,
    PayToBankAccountNumber TEXT,
    PayToBankAccountType TEXT,
    joinDate DATETIME,
    ResignDate DATETIME,
    Remark TEXT
);
CREATE TABLE HrEmpCard (
    isDefault INTEGER,
    cWidth INTEGER,
    cHeight INTEGER,
    posLogoX INTEGER,
    posLogoY INTEGER,
    posCompanyX INTEGER,
    posCompanyY INTEGER,
    posAddr1X INTEGER,
    posAddr1Y INTEGER,
    posAddr2X INTEGER,
    posAddr2Y INTEGER,
    posEmpNameX INTEGER,
    posEmpNameY INTEGER,
    posPositionX INTEGER,
    posPositionY INTEGER,
    sizeLogoWidth INTEGER,
    sizeCompanyName INTEGER,
    sizeAddress INTEGER,
    sizePhotoHieght INTEGER,
    sizeEmpName INTEGER,
    sizePosition INTEGER,
    sizeBarcode INTEGER
);
CREATE TABLE IncomePerEmp (
    EmpID VARCHAR(255),
    IncomeID INTEGER,
    Amount TEXT
);
CREATE TABLE ChairManPerEmp (
    EmpID VARCHAR(255),
    ChairmanID VARCHAR(255),
    ReportMethodID INTEGER
);
CREATE TABLE SubordinatePerEmp (
    EmpID VARCHAR(255),
    SubordinateID VARCHAR(255),
    ReportMethodID INTEGER
);
CREATE TABLE DependencyPerEmp (
    EmpID VARCHAR(255),
    RelationID INTEGER
);
CREATE TABLE EmergencyContactPerEmp (
    EmpID VARCHAR(255),
    EContactName TEXT,
    RelationID INTEGER,
    Phone TEXT,
    Mobile TEXT,
    LastUpdate DATETIME
);
CREATE TABLE EduPerEmp (
    EmpID VARCHAR(255),
    Level TEXT,
    Institute TEXT,
    PrimaryCourse TEXT,
    GPA TEXT,
    StartDate DATETIME,
    EndDate DATETIME
);
CREATE TABLE LicensePerEmp (
    EmpID VARCHAR(255),
    ID TEXT,
    Name TEXT,
    IssueDate DATETIME,
    ExpireDate DATETIME
);
CREATE TABLE WorkExpPerEmp (
    EmpID VARCHAR(255),
    Company TEXT,
    Position TEXT,
    StartDate DATETIME,
    EndDate DATETIME,
    Salary TEXT
);
CREATE TABLE c_contract (
    id VARCHAR(255) PRIMARY KEY,
    ondate DATETIME,
    id_emp VARCHAR(255),
    name_emp TEXT,
    id_dept VARCHAR(255),
    name_dept TEXT,
    id_section VARCHAR(255),
    name_section TEXT,
    id_position VARCHAR(255),
    name_position TEXT,
    id_employ VARCHAR(255),
    name_employ TEXT,
    income DOUBLE,
    datefrom DATETIME,
    dateto DATETIME,
    inlocation TEXT,
    remark TEXT
);
CREATE TABLE c_guarantee (
    id VARCHAR(255) PRIMARY KEY,
    ondate DATETIME,
    id_emp VARCHAR(255),
    name_emp TEXT,
    person1 TEXT,
    person2 TEXT,
    amt DOUBLE,
    datefrom DATETIME,
    dateto DATETIME,
    inlocation TEXT,
    remark TEXT
);
CREATE TABLE c_health (
    id VARCHAR(255) PRIMARY KEY,
    id_emp VARCHAR(255),
    name TEXT,
    subject TEXT,
    location TEXT,
    datefrom DATETIME,
    dateto DATETIME,
    remark TEXT
);
CREATE TABLE c_probation (
    id_emp VARCHAR(255),
    ondate DATETIME,
    name_emp TEXT,
    dept TEXT,
    section TEXT,
    position TEXT,
    datefrom DATETIME,
    dateto DATETIME,
    remark TEXT,
    is_approve INTEGER,
    dateapprove DATETIME,
    id_approver VARCHAR(255),
    name_approver TEXT,
    approve_detail TEXT
);
CREATE TABLE c_promote (
    id VARCHAR(255) PRIMARY KEY,
    ondate DATETIME,
    id_emp VARCHAR(255),
    name_emp TEXT,
    date_propose DATETIME,
    date_effect DATETIME,
    dept_old TEXT,
    dept_new TEXT,
    deptid_new VARCHAR(255),
    section_old TEXT,
    section_new TEXT,
    sectionid_new VARCHAR(255),
    position_old TEXT,
    position_new TEXT,
    positionid_new VARCHAR(255),
    income_old DOUBLE,
    income_new DOUBLE,
    reason TEXT,
    remark TEXT
);
CREATE TABLE c_punish (
    id VARCHAR(255) PRIMARY KEY,
    ondate DATETIME,
    id_emp VARCHAR(255),
    name_emp TEXT,
    subject TEXT,
    punish_date DATETIME,
    status TEXT,
    remark TEXT,
    p_verbal INTEGER,
    p_letter INTEGER,
    p_fire INTEGER,
    p_cutmoney INTEGER,
    p_cutmoney_name TEXT,
    p_cutmoney_date DATETIME,
    p_cutmoney_amt DOUBLE,
    p_stayhome INTEGER,
    p_stayhome_begin DATETIME,
    p_stayhome_end DATETIME,
    p_stayhome_ismoney INTEGER,
    p_stayhome_ismoneyamt DOUBLE,
    p_deposition INTEGER,
    p_deposition_oldpositionid VARCHAR(255),
    p_deposition_oldpositionname TEXT,
    p_deposition_oldincome DOUBLE,
    p_deposition_newpositionid VARCHAR(255),
    p_deposition_newpositionname TEXT,
    p_deposition_newincome DOUBLE
);
CREATE TABLE c_reward (
    id VARCHAR(255) PRIMARY KEY,
    id_emp VARCHAR(255),
    name_emp TEXT,
    reward_date DATETIME,
    types TEXT,
    subject TEXT
);
CREATE TABLE c_pfdef (
    id VARCHAR(255) PRIMARY KEY,
    code TEXT,
    name TEXT,
    name_brief TEXT,
    name_en TEXT,
    deduct_emp DOUBLE,
    deduct_corp DOUBLE,
    remark TEXT
);
CREATE TABLE c_pf (
    id VARCHAR(255) PRIMARY KEY,
    id_emp VARCHAR(255),
    name TEXT,
    id_pf VARCHAR(255),
    name_pf TEXT,
    datefrom DATETIME,
    dateto DATETIME,
    deduct_emp DOUBLE,
    deduct_corp DOUBLE,
    bank_acc TEXT,
    benefitto TEXT,
    remark TEXT
);
CREATE TABLE c_loandef (
    id VARCHAR(255) PRIMARY KEY,
    name TEXT,
    datefrom DATETIME,
    dateto DATETIME,
    amt_max DOUBLE,
    interest DOUBLE,
    remark TEXT
);
CREATE TABLE c_loan (
    id VARCHAR(255) PRIMARY KEY,
    id_loan VARCHAR(255),
    name_loan TEXT,
    id_emp VARCHAR(255),
    name_emp TEXT,
    amt_loan DOUBLE,
    amt_deduct DOUBLE,
    total_loan DOUBLE,
    total_paid DOUBLE,
    total_return DOUBLE,
    isAutoPaid INTEGER,
    isAutoDeduct INTEGER
);
CREATE TABLE c_loan_detail (
    id VARCHAR(255),
    ondate DATETIME,
    action TEXT,
    action_by TEXT,
    id_emp VARCHAR(255),
    name_emp TEXT,
    id_loan VARCHAR(255),
    name_loan TEXT,
    amt DOUBLE
);
CREATE TABLE c_taxdiscount (
    id_emp VARCHAR(255) PRIMARY KEY,
    amt DOUBLE,
    cb2 INTEGER,
    cb3 INTEGER,
    cb3_amt DOUBLE,
    cb4 INTEGER,
    cb4_amt DOUBLE,
    cb5 INTEGER,
    cb5_amt DOUBLE,
    cb6 INTEGER,
    cb7 INTEGER,
    cb7_amt DOUBLE,
    cb8 INTEGER,
    cb8_amt DOUBLE,
    cb9 INTEGER,
    cb9_amt DOUBLE,
    cb10 INTEGER,
    cb11 INTEGER,
    cb11_amt DOUBLE,
    cb12 INTEGER,
    cb13 INTEGER,
    cb14 INTEGER,
    remark TEXT
);

-- ---------------------------------------------------------------- leave, shifts, holidays, time attendance
CREATE TABLE c_leavetype (
    id VARCHAR(255) PRIMARY KEY,
    name TEXT,
    days INTEGER,
    is_money INTEGER,
    remark TEXT
);
CREATE TABLE c_leave_emp (
    id_emp VARCHAR(255),
    id_lv VARCHAR(255),
    hrs DOUBLE
);
CREATE TABLE c_leave (
    id VARCHAR(255) PRIMARY KEY,
    yr INTEGER,
    id_emp VARCHAR(255),
    name_emp TEXT,
    id_leavetype VARCHAR(255),
    timeFrom DATETIME,
    timeTo DATETIME,
    usedHrs DOUBLE,
    status TEXT,
    req_by TEXT,
    req_date DATETIME,
    req_remark TEXT,
    appr_by TEXT,
    appr_date DATETIME,
    appr_result TEXT,
    appr_remark TEXT
);
CREATE TABLE c_shift (
    id VARCHAR(255) PRIMARY KEY,
    name TEXT,
    isDaily INTEGER,
    hrs_day DOUBLE,
    remark TEXT
);
CREATE TABLE c_shift_detail (
    id_item VARCHAR(255),
    id VARCHAR(255),
    types TEXT,
    timeFrom DATETIME,
    timeTo DATETIME
);
CREATE TABLE c_holiday (
    yr INTEGER,
    ondate DATETIME,
    types INTEGER,
    remark TEXT
);
CREATE TABLE c_device (
    id VARCHAR(255) PRIMARY KEY,
    name TEXT,
    ip TEXT
);
CREATE TABLE c_device_emp (
    id_emp VARCHAR(255),
    name TEXT,
    rg INTEGER
);
CREATE TABLE c_device_punch (
    id_emp VARCHAR(255),
    punch DATETIME
);
CREATE TABLE c_punch_double (
    id_emp VARCHAR(255),
    name_emp TEXT,
    punch DATETIME
);
CREATE TABLE c_punch_manual (
    id_emp VARCHAR(255),
    name_emp TEXT,
    punch DATETIME,
    ondate DATETIME,
    by_name TEXT,
    remark TEXT
);
CREATE TABLE c_ta (
    id_period VARCHAR(255),
    id_emp VARCHAR(255),
    name_emp TEXT,
    plant TEXT,
    dept TEXT,
    section TEXT,
    shift TEXT,
    position TEXT,
    employ_status TEXT,
    cnt_late INTEGER,
    cnt_outearly INTEGER,
    amt_late DOUBLE,
    cnt_absent INTEGER,
    amt_absent DOUBLE,
    cnt_leave INTEGER,
    cnt_punchforgot INTEGER,
    cnt_punchdouble INTEGER,
    ot10 DOUBLE,
    ot10_amt DOUBLE,
    ot15 DOUBLE,
    ot15_amt DOUBLE,
    ot20 DOUBLE,
    ot20_amt DOUBLE,
    ot30 DOUBLE,
    ot30_amt DOUBLE,
    PRIMARY KEY (id_period, id_emp)
);
CREATE TABLE c_ta_absent (
    id_period VARCHAR(255),
    id_emp VARCHAR(255),
    ondate DATETIME,
    name TEXT,
    remark TEXT
);
CREATE TABLE c_ta_detail (
    id_period VARCHAR(255),
    id_emp VARCHAR(255),
    wk INTEGER
);

-- ---------------------------------------------------------------- payroll
CREATE TABLE c_payroll_period (
    id VARCHAR(255) PRIMARY KEY,
    name TEXT,
    dayFrom DATETIME,
    dayTo DATETIME,
    status TEXT
);
CREATE TABLE c_payroll (
    id VARCHAR(255) PRIMARY KEY,
    id_period VARCHAR(255),
    yr INTEGER,
    id_emp VARCHAR(255),
    id_empcorp TEXT,
    prefix TEXT,
    name_emp TEXT,
    plant TEXT,
    dept TEXT,
    section TEXT,
    position TEXT,
    shift TEXT,
    employ_status TEXT,
    siteCodeTax TEXT,
    siteCodeSso TEXT,
    pay_method TEXT,
    bank TEXT,
    bank_acc TEXT,
    bank_id TEXT,
    bank_type TEXT,
    pay_from DATETIME,
    pay_to DATETIME,
    pay_date DATETIME,
    pay_date_actual DATETIME,
    total_income TEXT,
    total_deduct TEXT,
    wht TEXT,
    sso TEXT,
    status TEXT
);
CREATE TABLE c_payroll_income (
    id VARCHAR(255),
    id_period VARCHAR(255),
    name TEXT,
    amt TEXT
);
CREATE TABLE c_payroll_deduct (
    id VARCHAR(255),
    id_period VARCHAR(255),
    name TEXT,
    amt TEXT
);
CREATE TABLE c_sch (
    id VARCHAR(255) PRIMARY KEY,
    ondate DATETIME,
    name TEXT,
    detail TEXT,
    id_linkto VARCHAR(255)
);

-- ---------------------------------------------------------------- dormitory rooms, contracts, bills
CREATE TABLE c_room (
    id VARCHAR(255) PRIMARY KEY,
    name TEXT,
    amt DOUBLE,
    cnt DOUBLE,
    warrantee DOUBLE,
    air INTEGER,
    hotwater INTEGER,
    wifi INTEGER,
    carpark INTEGER,
    isAvai INTEGER,
    is_fix_elect INTEGER,
    fix_month_elect DOUBLE,
    is_fix_water INTEGER,
    fix_month_water DOUBLE,
    lastmeter_elect DOUBLE,
    lastmeter_water DOUBLE,
    remark TEXT
);
CREATE TABLE c_room_asset (
    id VARCHAR(255)
);
CREATE TABLE c_room_unitprice (
    elect DOUBLE,
    water DOUBLE,
    central DOUBLE,
    other DOUBLE
);
CREATE TABLE c_room_contract (
    id VARCHAR(255) PRIMARY KEY,
    ondate DATETIME,
    id_room VARCHAR(255),
    pay_every INTEGER,
    price DOUBLE,
    warrantee DOUBLE,
    warrantee_return DOUBLE,
    deposit DOUBLE,
    id_receipt VARCHAR(255),
    receivemoney_by TEXT,
    contract_name TEXT,
    contract_ssn TEXT,
    contract_addr TEXT,
    contract_phone TEXT,
    isSameContractGuest INTEGER,
    guest_name TEXT,
    guest_ssn TEXT,
    guest_addr TEXT,
    guest_phone TEXT,
    isdone_contract INTEGER,
    date_in_plan DATETIME,
    date_in_actual DATETIME,
    isdone_in INTEGER,
    remark_in TEXT,
    date_out_notify DATETIME,
    date_out_plan DATETIME,
    date_out_actual DATETIME,
    isdone_out INTEGER,
    remark_out TEXT,
    remark TEXT
);
CREATE TABLE c_room_partner (
    id VARCHAR(255) PRIMARY KEY,
    id_contract VARCHAR(255),
    name TEXT,
    phone TEXT,
    relation TEXT
);
CREATE TABLE c_room_period (
    id VARCHAR(255) PRIMARY KEY,
    name TEXT,
    dayFrom DATETIME,
    dayTo DATETIME,
    status TEXT
);
CREATE TABLE c_room_pay (
    id VARCHAR(255) PRIMARY KEY,
    id_period VARCHAR(255),
    id_contract VARCHAR(255),
    id_room VARCHAR(255),
    guest_name TEXT,
    pay_every TEXT,
    datefrom DATETIME,
    dateto DATETIME,
    amt_room DOUBLE,
    amt_central DOUBLE,
    amt_other DOUBLE,
    amt_elect DOUBLE,
    amt_water DOUBLE,
    meterelect_date DATETIME,
    meterelect_from DOUBLE,
    meterelect_to DOUBLE,
    meterelect_unitprice DOUBLE,
    meterwater_date DATETIME,
    meterwater_from DOUBLE,
    meterwater_to DOUBLE,
    meterwater_unitprice DOUBLE,
    vat DOUBLE,
    invoice_id VARCHAR(255),
    invoice_date DATETIME,
    receipt_id VARCHAR(255),
    receipt_date DATETIME,
    remark TEXT
);

-- ---------------------------------------------------------------- sales, accounts, production
CREATE TABLE c_acc (
    id VARCHAR(255) PRIMARY KEY,
    types VARCHAR(255),
    name TEXT
);
CREATE TABLE c_receivable (
    id VARCHAR(255) PRIMARY KEY,
    id_acc VARCHAR(255)
);
CREATE TABLE invoice (
    orderID VARCHAR(255),
    custID VARCHAR(255)
);
CREATE TABLE c_qt (
    id VARCHAR(255),
    rev INTEGER,
    doc_date DATETIME,
    id_cust VARCHAR(255),
    netamt DOUBLE,
    by_emp TEXT,
    status TEXT,
    remark TEXT,
    PRIMARY KEY (id, rev)
);
CREATE TABLE c_iv (
    id VARCHAR(255) PRIMARY KEY,
    doc_date DATETIME,
    due_date DATETIME,
    id_cust VARCHAR(255),
    amt DOUBLE,
    vat DOUBLE,
    wht DOUBLE,
    netamt DOUBLE,
    deposit DOUBLE,
    id_bill VARCHAR(255),
    id_receipt VARCHAR(255),
    by_emp TEXT,
    status TEXT,
    remark TEXT
);
CREATE TABLE c_bl (
    id VARCHAR(255) PRIMARY KEY,
    doc_date DATETIME,
    due_date DATETIME,
    id_cust VARCHAR(255),
    amt DOUBLE,
    vat DOUBLE,
    wht DOUBLE,
    netamt DOUBLE,
    deposit DOUBLE,
    id_receipt VARCHAR(255),
    status TEXT
);
CREATE TABLE c_cn (
    id VARCHAR(255) PRIMARY KEY,
    doc_date DATETIME,
    due_date DATETIME,
    id_cust VARCHAR(255),
    amt DOUBLE,
    vat DOUBLE,
    netamt DOUBLE,
    status TEXT
);
CREATE TABLE c_dn (
    id VARCHAR(255) PRIMARY KEY,
    doc_date DATETIME,
    due_date DATETIME,
    id_cust VARCHAR(255),
    amt DOUBLE,
    vat DOUBLE,
    netamt DOUBLE,
    status TEXT
);
CREATE TABLE c_prod (
    id VARCHAR(255) PRIMARY KEY,
    leadtime INTEGER,
    lotsize DOUBLE,
    safestock DOUBLE
);
CREATE TABLE c_bom (
    id VARCHAR(255) PRIMARY KEY,
    leadtime INTEGER,
    lotsize DOUBLE,
    safestock DOUBLE
);
CREATE TABLE c_bom_detail (
    id VARCHAR(255),
    item_id VARCHAR(255),
    item_id_parent VARCHAR(255),
    item_id_user TEXT,
    item_name TEXT,
    item_type TEXT,
    item_qty DOUBLE,
    level INTEGER
);
CREATE TABLE c_demand (
    id VARCHAR(255),
    id_item VARCHAR(255),
    id_item_user TEXT,
    name_item TEXT,
    qty DOUBLE,
    refer_to TEXT,
    wk INTEGER,
    yr INTEGER
);
CREATE TABLE c_inv (
    id VARCHAR(255) PRIMARY KEY,
    qty DOUBLE
);

-- ---------------------------------------------------------------- pictures (one file per ID) and attachments (several files per ID)
CREATE TABLE imagecompany (ID VARCHAR(255) PRIMARY KEY, Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE imageEmp (ID VARCHAR(255) PRIMARY KEY, Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE imageEmpSign (ID VARCHAR(255) PRIMARY KEY, Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE imageMntCustomer (ID VARCHAR(255) PRIMARY KEY, Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE c_img_prod (ID VARCHAR(255) PRIMARY KEY, Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE imageContract (ID VARCHAR(255) PRIMARY KEY, Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE imageGuest (ID VARCHAR(255) PRIMARY KEY, Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE imageRoom (ID VARCHAR(255) PRIMARY KEY, Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE imageClock (ID VARCHAR(255) PRIMARY KEY, Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE attachEmp (ID VARCHAR(255), Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE attachContract (ID VARCHAR(255), Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE attachGuarantee (ID VARCHAR(255), Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE attachPF (ID VARCHAR(255), Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE attachPfDef (ID VARCHAR(255), Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE attachProbation (ID VARCHAR(255), Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE attachPromote (ID VARCHAR(255), Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE attachPunish (ID VARCHAR(255), Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE attachCust (ID VARCHAR(255), Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE attachMntPart (ID VARCHAR(255), Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE attachTaxDiscount (ID VARCHAR(255), Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE attachRoom (ID VARCHAR(255), Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE attachLeave (ID VARCHAR(255), Name VARCHAR(255), fData LONGBLOB);
CREATE TABLE attachShift (ID VARCHAR(255), Name VARCHAR(255), fData LONGBLOB);

-- ---------------------------------------------------------------- views
CREATE VIEW vCompany AS
SELECT c.Name, c.NameENG, c.RegisterID, c.MailPrimary, c.WebSite, c.VAT, c.HoldingTax, c.mainCurrency, c.mainBranch,
       b.branchID, b.branchName, b.Address, b.AddressENG, b.Province, b.Country, b.ZipCode, b.Phone, b.Fax, b.SsoSiteCode, b.TaxSiteCode
FROM Company c LEFT JOIN CompanyBranch b ON b.branchID = c.mainBranch;
CREATE VIEW vHrEmp AS
SELECT e.*, b.branchName AS branch_name, s.name AS workshift_name, s.isDaily, s.hrs_day, es.name AS EmploymentStatus_Name
FROM HrEmp e
LEFT JOIN CompanyBranch b ON b.branchID = e.branch
LEFT JOIN c_shift s ON s.id = e.WorkShift
LEFT JOIN EmploymentStatus es ON es.id = e.employmentStatus;
CREATE VIEW vIncomePerEmp AS
SELECT p.EmpID, p.IncomeID, i.Name AS name, p.Amount
FROM IncomePerEmp p LEFT JOIN Income i ON i.ID = p.IncomeID;
CREATE VIEW vChairmanPerEmp AS
SELECT c.EmpID, c.ChairmanID, c.ReportMethodID, r.Name, e.FirstName, e.LastName
FROM ChairManPerEmp c
LEFT JOIN ReportMethod r ON r.ID = c.ReportMethodID
LEFT JOIN HrEmp e ON e.ID = c.ChairmanID;
CREATE VIEW vSubordinatePerEmp AS
SELECT s.EmpID, s.SubordinateID, s.ReportMethodID, r.Name, e.FirstName, e.LastName
FROM SubordinatePerEmp s
LEFT JOIN ReportMethod r ON r.ID = s.ReportMethodID
LEFT JOIN HrEmp e ON e.ID = s.SubordinateID;
CREATE VIEW vEmergencyContactPerEmp AS
SELECT c.EmpID, c.EContactName, c.RelationID, r.Name, c.Phone, c.Mobile, c.LastUpdate
FROM EmergencyContactPerEmp c LEFT JOIN Relation r ON r.ID = c.RelationID;
CREATE VIEW vmntworkload AS
SELECT e.Name, e.ID AS WrkID, w.PlantID, w.JobID
FROM Ref_Employee e LEFT JOIN MntWO w ON w.WrkID = e.ID AND (w.WoStatus = 1 OR w.WoStatus = 3);
CREATE VIEW vc_leave AS
SELECT l.*, t.name AS name_leavetype, t.is_money
FROM c_leave l LEFT JOIN c_leavetype t ON t.id = l.id_leavetype;
CREATE VIEW vc_leave_emp AS
SELECT e.id_emp, e.id_lv, e.hrs, t.name, t.days, t.is_money
FROM c_leave_emp e LEFT JOIN c_leavetype t ON t.id = e.id_lv;
CREATE VIEW vc_shift_detail AS
SELECT s.name, s.isDaily, s.hrs_day, d.id, d.id_item, d.types, d.timeFrom, d.timeTo
FROM c_shift_detail d LEFT JOIN c_shift s ON s.id = d.id;
CREATE VIEW vc_ta AS
SELECT t.*, p.name AS name_period, p.dayFrom AS dayfrom, p.dayTo AS dayto
FROM c_ta t LEFT JOIN c_payroll_period p ON p.id = t.id_period;
CREATE VIEW vc_payroll AS
SELECT r.*, p.name AS name_period,
       t.cnt_late AS day_latecnt, 0 AS day_latehrs, t.cnt_absent AS day_absent, t.cnt_leave AS day_leave, 0 AS day_leave_nomoney,
       t.ot15 AS ot150, t.ot20 AS ot200, t.ot30 AS ot300
FROM c_payroll r
LEFT JOIN c_payroll_period p ON p.id = r.id_period
LEFT JOIN c_ta t ON t.id_period = r.id_period AND t.id_emp = r.id_emp;
CREATE VIEW vc_payroll_income AS
SELECT i.id, i.id_period, i.name, i.amt, r.id_emp, r.name_emp
FROM c_payroll_income i LEFT JOIN c_payroll r ON r.id = i.id;
CREATE VIEW vc_payroll_deduct AS
SELECT d.id, d.id_period, d.name, d.amt, r.id_emp, r.name_emp
FROM c_payroll_deduct d LEFT JOIN c_payroll r ON r.id = d.id;
CREATE VIEW vc_room AS
SELECT r.*, c.guest_name AS name_guest, c.id AS id_contract
FROM c_room r LEFT JOIN c_room_contract c ON c.id_room = r.id AND c.isdone_out IS NULL;
CREATE VIEW vc_room_contract AS
SELECT c.*, r.name AS name_room
FROM c_room_contract c LEFT JOIN c_room r ON r.id = c.id_room;
CREATE VIEW vc_room_pay AS
SELECT p.*, d.name AS name_period, r.name AS name_room,
       r.is_fix_elect, r.fix_month_elect, r.is_fix_water, r.fix_month_water
FROM c_room_pay p
LEFT JOIN c_room_period d ON d.id = p.id_period
LEFT JOIN c_room r ON r.id = p.id_room;
CREATE VIEW vc_acc AS
SELECT a.id, a.name, a.types, t.Name AS types_name
FROM c_acc a LEFT JOIN ref_acc_type t ON t.ID = a.types;
CREATE VIEW vc_iv AS
SELECT v.*, c.custName
FROM c_iv v LEFT JOIN Ref_Customer c ON c.custID = v.id_cust;
CREATE VIEW vc_qt AS
SELECT q.*, c.custName
FROM c_qt q LEFT JOIN Ref_Customer c ON c.custID = q.id_cust;

-- ---------------------------------------------------------------- seed rows the start needs
-- admin / admin (password = AES_Encrypt("admin", "123456")), full rights (2) everywhere
INSERT INTO Login (Username, Password, Owner, EmpID, AllowMaxLevel) VALUES ('admin', 'o0ai9PfSwkoaOIpVffq3uQ==', 'Administrator', NULL, 9);
INSERT INTO RightAPP (Username, ref_branch, user) VALUES ('admin', 2, 2);
INSERT INTO RightPIM (Username, Info_Education, Info_EmergencyContact, Info_FileAttach, Info_License, Info_Personel, Info_ReportTo, Info_WorkExp, Ref_PIM_Currency, Ref_PIM_Department, Ref_PIM_Income, Ref_PIM_MilitaryStatus, Ref_PIM_Nationality, Ref_PIM_PayGrade, Ref_PIM_Position, Ref_PIM_Race, Ref_PIM_Relation, Ref_PIM_MaritalStatus, Ref_PIM_NamePrefix, Ref_PIM_Religion, Ref_PIM_ReportMethod) VALUES ('admin', 2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2);
INSERT INTO RightRef (Username, fmShowSystemLOG, ref_dept, ref_part, sys_company, sys_license) VALUES ('admin', 2, 2, 2, 2, 2);
INSERT INTO Language (current, Height, Width) VALUES ('en', 768, 1024);
INSERT INTO CompanyBranch (branchID, branchName, Address, AddressENG, Province, Country, ZipCode, Phone, Fax, SsoSiteCode, TaxSiteCode) VALUES ('00000', 'Head Office', '', '', '', 'Thailand', '', '', '', '000000', '0000');
INSERT INTO Company (Name, NameENG, RegisterID, MailPrimary, WebSite, VAT, HoldingTax, mainCurrency, mainBranch) VALUES ('Company', 'Company', '', '', '', 0.07, 0.03, 'THB', '00000');
-- server edition connection (AES_Encrypt(..., "123456") of 127.0.0.1 / enterprise / enterprise / enterprise_pwd)
INSERT INTO DB (Server, Database, User, Password, isPool) VALUES ('PWwKZFR90mgMyTqaVEI/xQ==', 'Bi971UuX4270yaBD0g6JJA==', 'Bi971UuX4270yaBD0g6JJA==', 'Iqc+qwYsMy+zacKGtOx9Vw==', 1);
-- licence: LicenseTo = Encode("None"), no serial
INSERT INTO SN (LicenseTo, Serial) VALUES ('afbFws8ybSP2zPUdoK8OCg==', '');
-- company logo (a blank 16x16 white PNG until one is chosen on the login screen): every report and print reads it
INSERT INTO imagecompany (ID, Name, fData) VALUES ('logo', 'logo.png', X'89504E470D0A1A0A0000000D494844520000001000000010080200000090916836000000144944415478DA63F84F226018D530AA61F86A0000AFADFD1F6DE8A0CA0000000049454E44AE426082');
-- single-row settings that the forms only read and UPDATE
INSERT INTO AppCfg (isAutoShowMNT_ITEM) VALUES (0);
INSERT INTO c_room_unitprice (elect, water, central, other) VALUES (0, 0, 0, 0);
INSERT INTO HrEmpCard (isDefault, cWidth, cHeight, posLogoX, posLogoY, posCompanyX, posCompanyY, posAddr1X, posAddr1Y, posAddr2X, posAddr2Y, posEmpNameX, posEmpNameY, posPositionX, posPositionY, sizeLogoWidth, sizeCompanyName, sizeAddress, sizePhotoHieght, sizeEmpName, sizePosition, sizeBarcode) VALUES (1, 340, 215, 10, 10, 80, 15, 80, 40, 80, 55, 10, 160, 10, 180, 60, 12, 8, 100, 12, 10, 24);
INSERT INTO HrEmpCard (isDefault, cWidth, cHeight, posLogoX, posLogoY, posCompanyX, posCompanyY, posAddr1X, posAddr1Y, posAddr2X, posAddr2Y, posEmpNameX, posEmpNameY, posPositionX, posPositionY, sizeLogoWidth, sizeCompanyName, sizeAddress, sizePhotoHieght, sizeEmpName, sizePosition, sizeBarcode) VALUES (0, 340, 215, 10, 10, 80, 15, 80, 40, 80, 55, 10, 160, 10, 180, 60, 12, 8, 100, 12, 10, 24);
-- fixed lookup lists that no form of the program edits (personal.vb and report_to.vb save their selected ID unquoted)
INSERT INTO NamePrefix (ID, Name) VALUES (1, 'Mr.');
INSERT INTO NamePrefix (ID, Name) VALUES (2, 'Mrs.');
INSERT INTO NamePrefix (ID, Name) VALUES (3, 'Miss');
INSERT INTO MaritalStatus (ID, Name) VALUES (1, 'Single');
INSERT INTO MaritalStatus (ID, Name) VALUES (2, 'Married');
INSERT INTO MaritalStatus (ID, Name) VALUES (3, 'Divorced');
INSERT INTO MaritalStatus (ID, Name) VALUES (4, 'Widowed');
INSERT INTO Religion (ID, Name) VALUES (1, 'Buddhism');
INSERT INTO Religion (ID, Name) VALUES (2, 'Christianity');
INSERT INTO Religion (ID, Name) VALUES (3, 'Islam');
INSERT INTO Religion (ID, Name) VALUES (4, 'Other');
INSERT INTO ReportMethod (ID, Name) VALUES (1, 'Direct');
INSERT INTO ReportMethod (ID, Name) VALUES (2, 'Indirect');
-- account types of the chart of accounts (select_acc_edit numbers an account after its type: 1000001)
INSERT INTO ref_acc_type (ID, Name) VALUES ('1', 'Assets');
INSERT INTO ref_acc_type (ID, Name) VALUES ('2', 'Liabilities');
INSERT INTO ref_acc_type (ID, Name) VALUES ('3', 'Equity');
INSERT INTO ref_acc_type (ID, Name) VALUES ('4', 'Revenue');
INSERT INTO ref_acc_type (ID, Name) VALUES ('5', 'Expenses');
-- personal.vb selects the first row of these lists for an employee who has none yet
INSERT INTO Nationality (ID, Name) VALUES (1, 'Thai');
INSERT INTO Race (ID, Name) VALUES (1, 'Thai');
INSERT INTO MilitaryStatus (ID, Name, tDesc) VALUES (1, 'Not applicable', '');
-- employment statuses and sections that no form edits (jobcontract_detail and promote_detail require one; payroll.vb shows 'ทำงานประจำ' in green)
INSERT INTO EmploymentStatus (id, name) VALUES ('1', 'ทำงานประจำ');
INSERT INTO EmploymentStatus (id, name) VALUES ('2', 'ทดลองงาน');
INSERT INTO EmploymentStatus (id, name) VALUES ('3', 'รายวัน');
INSERT INTO HrDept (deptID, deptName, deptRemark) VALUES ('D01', 'สำนักงาน', '');
INSERT INTO HrSection (deptID, sectionName) VALUES ('D01', 'บัญชี');
INSERT INTO HrSection (deptID, sectionName) VALUES ('D01', 'บุคคล');
