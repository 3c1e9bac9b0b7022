-- SMGS.mdb as a SQLite script: every table the program's SQL uses, and the rows a first start needs.
-- The OleDb stand-in runs this file when SMGS.mdb does not exist beside the program.
-- Declared types follow the Access types (see the stand-in): LONG = Long Integer/Integer,
-- DOUBLE = Double, TEXT = Text, MEMO = Memo, DATETIME = Date/Time stored as 'yyyy-MM-dd HH:mm:ss',
-- BIT = Yes/No, BLOB = OLE Object, INTEGER PRIMARY KEY AUTOINCREMENT = AutoNumber.

-- Students

CREATE TABLE Adm_CurrentStudent (
    admin_no INTEGER PRIMARY KEY AUTOINCREMENT,
    admin_no1 TEXT COLLATE NOCASE,
    academicyear TEXT COLLATE NOCASE,
    admindate DATETIME,
    Admission_For TEXT COLLATE NOCASE,
    first_name TEXT COLLATE NOCASE,
    middle_name TEXT COLLATE NOCASE,
    last_name TEXT COLLATE NOCASE,
    gender TEXT COLLATE NOCASE,
    dob DATETIME,
    grp TEXT COLLATE NOCASE,
    yea TEXT COLLATE NOCASE,
    sec TEXT COLLATE NOCASE,
    medium TEXT COLLATE NOCASE,
    category TEXT COLLATE NOCASE,
    idmarks1 TEXT COLLATE NOCASE,
    idmarks2 TEXT COLLATE NOCASE,
    effect_date DATETIME,
    caste TEXT COLLATE NOCASE,
    religion TEXT COLLATE NOCASE,
    nationality TEXT COLLATE NOCASE,
    optional_language TEXT COLLATE NOCASE,
    address TEXT COLLATE NOCASE,
    city TEXT COLLATE NOCASE,
    state TEXT COLLATE NOCASE,
    country TEXT COLLATE NOCASE,
    Phone TEXT COLLATE NOCASE,
    Mobile TEXT COLLATE NOCASE,
    Email TEXT COLLATE NOCASE,
    pre_school TEXT COLLATE NOCASE,
    status TEXT COLLATE NOCASE,
    Photo BLOB,
    joinedclass TEXT COLLATE NOCASE,
    -- Legacy full name, read by the old fee and performance forms; the admission now stores its parts.
    studentname TEXT COLLATE NOCASE GENERATED ALWAYS AS (first_name || ' ' || IFNULL(middle_name, '') || ' ' || last_name),
    transport TEXT COLLATE NOCASE
);

CREATE TABLE Adm_StudentClasses (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    admin_no1 TEXT COLLATE NOCASE,
    academicyear TEXT COLLATE NOCASE,
    grp TEXT COLLATE NOCASE,
    yea TEXT COLLATE NOCASE,
    sec TEXT COLLATE NOCASE,
    rollNo LONG
);

CREATE TABLE ParentInfo (
    admin_no LONG PRIMARY KEY,
    fat_Name TEXT COLLATE NOCASE,
    fat_Qualification TEXT COLLATE NOCASE,
    fat_Occupation TEXT COLLATE NOCASE,
    fat_Phone TEXT COLLATE NOCASE,
    fat_Mobile TEXT COLLATE NOCASE,
    fat_Email TEXT COLLATE NOCASE,
    fat_AnnualIncome DOUBLE,
    mot_Name TEXT COLLATE NOCASE,
    mot_Qualification TEXT COLLATE NOCASE,
    mot_Occupation TEXT COLLATE NOCASE,
    mot_Phone TEXT COLLATE NOCASE,
    mot_Mobile TEXT COLLATE NOCASE,
    mot_Email TEXT COLLATE NOCASE,
    mot_AnnualIncome DOUBLE,
    gua_Name TEXT COLLATE NOCASE,
    gua_Relationship TEXT COLLATE NOCASE,
    gua_Qualification TEXT COLLATE NOCASE,
    gua_Occupation TEXT COLLATE NOCASE,
    gua_Phone TEXT COLLATE NOCASE,
    gua_Mobile TEXT COLLATE NOCASE
);

CREATE TABLE Study (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    tDate DATETIME,
    AdminNo TEXT COLLATE NOCASE,
    StudentName TEXT COLLATE NOCASE,
    DOB DATETIME,
    FatherName TEXT COLLATE NOCASE,
    JoinClass TEXT COLLATE NOCASE,
    PresentClass TEXT COLLATE NOCASE,
    JoinAYear TEXT COLLATE NOCASE,
    PresentAYear TEXT COLLATE NOCASE,
    IssueDate DATETIME
);

CREATE TABLE TC (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    tDate DATETIME,
    AdminNo TEXT COLLATE NOCASE,
    StudentName TEXT COLLATE NOCASE,
    FatherName TEXT COLLATE NOCASE,
    DOB DATETIME,
    DOA DATETIME,
    DOL DATETIME,
    DOATC DATETIME,
    JoinClass TEXT COLLATE NOCASE,
    Gender TEXT COLLATE NOCASE,
    PresentClass TEXT COLLATE NOCASE,
    Nationality TEXT COLLATE NOCASE,
    PromQualified TEXT COLLATE NOCASE,
    PaidFee TEXT COLLATE NOCASE,
    Attendance TEXT COLLATE NOCASE,
    MotherTongue TEXT COLLATE NOCASE,
    Medium TEXT COLLATE NOCASE,
    IdentMarks TEXT COLLATE NOCASE,
    TCNo TEXT COLLATE NOCASE,
    AYear TEXT COLLATE NOCASE
);

CREATE TABLE withdrawal (
    admin_no TEXT COLLATE NOCASE,
    studentname TEXT COLLATE NOCASE,
    classfor TEXT COLLATE NOCASE,
    secfor TEXT COLLATE NOCASE,
    tcno TEXT COLLATE NOCASE,
    issuedt DATETIME,
    remarks TEXT COLLATE NOCASE,
    grp TEXT COLLATE NOCASE
);

-- Fees

CREATE TABLE adm_feemaster (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    feename TEXT COLLATE NOCASE,
    feefor TEXT COLLATE NOCASE,
    printName TEXT COLLATE NOCASE,
    orderNo LONG
);

CREATE TABLE Adm_classfeemaster (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    grp TEXT COLLATE NOCASE,
    classfor TEXT COLLATE NOCASE,
    feeId LONG,
    medium TEXT COLLATE NOCASE,
    instno LONG,
    duedt DATETIME,
    amt DOUBLE,
    academicyear TEXT COLLATE NOCASE,
    feename TEXT COLLATE NOCASE
);

CREATE TABLE Adm_ClassFee_Concession (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    grp TEXT COLLATE NOCASE,
    classfor TEXT COLLATE NOCASE,
    feeId LONG,
    medium TEXT COLLATE NOCASE,
    instno LONG,
    duedt DATETIME,
    amt DOUBLE,
    academicyear TEXT COLLATE NOCASE,
    adminNo LONG
);
-- fee_transaction.ParticularId names a row of Adm_classfeemaster or of Adm_ClassFee_Concession,
-- and the fee queries join it to both: the two tables' IDs must never meet.
INSERT INTO sqlite_sequence (name, seq) VALUES ('Adm_ClassFee_Concession', 1000000000);

CREATE TABLE FeeMasterAccounts (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    grp TEXT COLLATE NOCASE,
    classfor TEXT COLLATE NOCASE,
    feeId LONG,
    medium TEXT COLLATE NOCASE,
    academicyear TEXT COLLATE NOCASE,
    accountId LONG,
    fee DOUBLE
);

CREATE TABLE FeeMasterAccounts_Concession (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    grp TEXT COLLATE NOCASE,
    classfor TEXT COLLATE NOCASE,
    feeId LONG,
    medium TEXT COLLATE NOCASE,
    academicyear TEXT COLLATE NOCASE,
    accountId LONG,
    fee DOUBLE,
    adminNo LONG
);

CREATE TABLE fee_transaction (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    admin_No LONG,
    grp TEXT COLLATE NOCASE,
    classfor TEXT COLLATE NOCASE,
    feeId LONG,
    medium TEXT COLLATE NOCASE,
    academicyear TEXT COLLATE NOCASE,
    instno LONG,
    amt DOUBLE,
    tDate DATETIME,
    ParticularId LONG
);

CREATE TABLE fee_trans_main (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    admin_no LONG,
    tDate DATETIME,
    particularIds MEMO COLLATE NOCASE,
    accountIds MEMO COLLATE NOCASE,
    fine DOUBLE,
    payMode TEXT COLLATE NOCASE,
    chqDDNo TEXT COLLATE NOCASE,
    chqDDDate DATETIME,
    transportIds MEMO COLLATE NOCASE,
    academicyear TEXT COLLATE NOCASE,
    receiptNo TEXT COLLATE NOCASE,
    extraIds MEMO COLLATE NOCASE
);

CREATE TABLE Concessions (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    admin_No LONG,
    tDate DATETIME,
    concessionAmount DOUBLE,
    receiptNo TEXT COLLATE NOCASE,
    recDate DATETIME,
    remarks TEXT COLLATE NOCASE,
    academicyear TEXT COLLATE NOCASE
);

CREATE TABLE feereceiptype (
    feereceiptype LONG,
    receiptFormat TEXT COLLATE NOCASE
);

CREATE TABLE transport_fee (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    adminNo LONG,
    tMonth TEXT COLLATE NOCASE,
    status TEXT COLLATE NOCASE,
    route LONG,
    point LONG,
    academicYear TEXT COLLATE NOCASE,
    amount DOUBLE
);

CREATE TABLE extra_fee (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    adminNo LONG,
    dueDate DATETIME,
    status TEXT COLLATE NOCASE,
    particulars TEXT COLLATE NOCASE,
    academicYear TEXT COLLATE NOCASE,
    amount DOUBLE
);

CREATE TABLE transport_settings (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    AcademicYear TEXT COLLATE NOCASE,
    StartMonth TEXT COLLATE NOCASE,
    EndMonth TEXT COLLATE NOCASE,
    TrasnportAccount LONG
);

CREATE TABLE routeMaster (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    routeName TEXT COLLATE NOCASE
);

CREATE TABLE pointMaster (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    pointName TEXT COLLATE NOCASE,
    routeId LONG,
    amount DOUBLE
);

-- Accounts

CREATE TABLE OverHeads (
    OHNo INTEGER PRIMARY KEY AUTOINCREMENT,
    OHName TEXT COLLATE NOCASE,
    OHType LONG
);

CREATE TABLE heads (
    HId INTEGER PRIMARY KEY AUTOINCREMENT,
    HName TEXT COLLATE NOCASE,
    OHNo LONG
);

CREATE TABLE subheads (
    SHNo INTEGER PRIMARY KEY AUTOINCREMENT,
    SHName TEXT COLLATE NOCASE,
    HNo LONG,
    OHNo LONG,
    OPBal DOUBLE,
    OPBalType TEXT COLLATE NOCASE
);

CREATE TABLE Vouchers (
    transID INTEGER PRIMARY KEY AUTOINCREMENT,
    transNo LONG,
    transType TEXT COLLATE NOCASE,
    tDate DATETIME,
    debit LONG,
    credit LONG,
    amount DOUBLE,
    paymentMode TEXT COLLATE NOCASE,
    bankName TEXT COLLATE NOCASE,
    chqDDNo TEXT COLLATE NOCASE,
    chqDDDate DATETIME,
    narration TEXT COLLATE NOCASE
);

-- Exams and marks

CREATE TABLE exam_list (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    exam_list TEXT COLLATE NOCASE
);

CREATE TABLE exam_master (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    acyear TEXT COLLATE NOCASE,
    cls TEXT COLLATE NOCASE,
    sec TEXT COLLATE NOCASE,
    subject TEXT COLLATE NOCASE,
    examdt DATETIME,
    maxmarks LONG,
    examtype TEXT COLLATE NOCASE,
    medium TEXT COLLATE NOCASE,
    grp TEXT COLLATE NOCASE
);
-- exam_trans.examid names a row of exam_master (old marks) or of exam_name_master (new marks):
-- the two tables' ids must never meet.
INSERT INTO sqlite_sequence (name, seq) VALUES ('exam_master', 1000000000);

CREATE TABLE exam_trans (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    examid LONG,
    idno LONG,
    marks DOUBLE,
    subjectId LONG,
    attn TEXT COLLATE NOCASE
);

CREATE TABLE exam_trans_dummy (
    idno LONG,
    marks DOUBLE
);

CREATE TABLE exam_name_master (
    id LONG PRIMARY KEY,
    acyear TEXT COLLATE NOCASE,
    cls TEXT COLLATE NOCASE,
    examName TEXT COLLATE NOCASE,
    medium TEXT COLLATE NOCASE,
    maxmarks DOUBLE,
    orderNo LONG
);

CREATE TABLE Grades (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    examId LONG,
    PerFrom DOUBLE,
    PerTo DOUBLE,
    gra TEXT COLLATE NOCASE
);

CREATE TABLE SUBJECT (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    GRP TEXT COLLATE NOCASE DEFAULT 'Gen',
    YR TEXT COLLATE NOCASE,
    SUBJECT TEXT COLLATE NOCASE,
    ShortName TEXT COLLATE NOCASE,
    passMarks LONG,
    MaxMarks LONG,
    orderNo LONG,
    IncInPer TEXT COLLATE NOCASE,
    MEDIUM TEXT COLLATE NOCASE,
    acyear TEXT COLLATE NOCASE
);

CREATE TABLE SubjectList (
    SubjectName TEXT COLLATE NOCASE PRIMARY KEY,
    ShortName TEXT COLLATE NOCASE
);

CREATE TABLE exam_max_marks (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    subject TEXT COLLATE NOCASE,
    maxmarks LONG,
    medium TEXT COLLATE NOCASE,
    examtype TEXT COLLATE NOCASE
);

CREATE TABLE marksgrade (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    MARKSPERfrom DOUBLE,
    marksperto DOUBLE,
    GRAD TEXT COLLATE NOCASE
);

-- Attendance and holidays

CREATE TABLE Employee_Attendance_Main (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    tDate DATETIME,
    DayType TEXT COLLATE NOCASE,
    Remarks TEXT COLLATE NOCASE
);

CREATE TABLE Employee_Attendance (
    EmpId TEXT COLLATE NOCASE,
    tDate DATETIME,
    AM TEXT COLLATE NOCASE,
    PM TEXT COLLATE NOCASE,
    AM_LeaveType TEXT COLLATE NOCASE,
    PM_LeaveType TEXT COLLATE NOCASE
);

CREATE TABLE Employee_Holidays (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    tDate DATETIME,
    Occation TEXT COLLATE NOCASE,
    academicyear TEXT COLLATE NOCASE
);

CREATE TABLE hlist (
    hdate DATETIME,
    occasion TEXT COLLATE NOCASE,
    acayear TEXT COLLATE NOCASE
);

CREATE TABLE attendance (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    adminno LONG,
    tdate DATETIME,
    absent TEXT COLLATE NOCASE
);

CREATE TABLE attreg (
    tdate DATETIME,
    cls TEXT COLLATE NOCASE,
    sec TEXT COLLATE NOCASE
);

-- Employees and payroll

CREATE TABLE Employees (
    EmpId TEXT COLLATE NOCASE PRIMARY KEY,
    SurName TEXT COLLATE NOCASE,
    FirstName TEXT COLLATE NOCASE,
    Gender TEXT COLLATE NOCASE,
    DOJ DATETIME,
    DOB DATETIME,
    Age DOUBLE,
    MaritalStatus TEXT COLLATE NOCASE,
    Qualification TEXT COLLATE NOCASE,
    FatherName TEXT COLLATE NOCASE,
    ReferredBy TEXT COLLATE NOCASE,
    Designation TEXT COLLATE NOCASE,
    BondPeriod TEXT COLLATE NOCASE,
    TrainingPeriod TEXT COLLATE NOCASE,
    Remarks TEXT COLLATE NOCASE,
    Pre_DrNo TEXT COLLATE NOCASE,
    Pre_Street TEXT COLLATE NOCASE,
    Pre_City TEXT COLLATE NOCASE,
    Pre_State TEXT COLLATE NOCASE,
    Pre_PinCode TEXT COLLATE NOCASE,
    Pre_Email TEXT COLLATE NOCASE,
    Pre_PhoneNo TEXT COLLATE NOCASE,
    Pre_MobileNo TEXT COLLATE NOCASE,
    Per_DrNo TEXT COLLATE NOCASE,
    Per_Street TEXT COLLATE NOCASE,
    Per_City TEXT COLLATE NOCASE,
    Per_State TEXT COLLATE NOCASE,
    Photo BLOB,
    AppointmentSalary DOUBLE,
    PayPerMonth DOUBLE,
    AccountNo TEXT COLLATE NOCASE,
    Type TEXT COLLATE NOCASE,
    Basic DOUBLE,
    Hra DOUBLE,
    TA DOUBLE,
    SplPay DOUBLE,
    Allowence DOUBLE,
    ProfTax DOUBLE,
    IncomeTax DOUBLE,
    ESI DOUBLE,
    LIC DOUBLE,
    ProvFund DOUBLE,
    OtherDeduction DOUBLE,
    CL LONG,
    SL LONG,
    EL LONG,
    Status TEXT COLLATE NOCASE
);

CREATE TABLE Employees_Experience (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    EmpId TEXT COLLATE NOCASE,
    FromDate DATETIME,
    ToDate DATETIME,
    SchoolName TEXT COLLATE NOCASE,
    Designation TEXT COLLATE NOCASE,
    Salary DOUBLE,
    SalaryType TEXT COLLATE NOCASE
);

CREATE TABLE Salary_Increment (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    EmpId TEXT COLLATE NOCASE,
    IncDate DATETIME,
    IncAmount DOUBLE
);

CREATE TABLE Employee_Salary (
    EmpId TEXT COLLATE NOCASE,
    tDate DATETIME,
    tMonth LONG,
    tYear LONG,
    Basic DOUBLE,
    HRA DOUBLE,
    TA DOUBLE,
    SplPay DOUBLE,
    Allowence DOUBLE,
    ProfTax DOUBLE,
    IncomeTax DOUBLE,
    ESI DOUBLE,
    LIC DOUBLE,
    ProvidentFund DOUBLE,
    OtherDeduction DOUBLE,
    LOP DOUBLE,
    IncrementAmount DOUBLE
);

CREATE TABLE Employee_Types (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    TypeName TEXT COLLATE NOCASE
);

-- Stores and purchases

CREATE TABLE Item_Groups (
    GroupID INTEGER PRIMARY KEY AUTOINCREMENT,
    GroupName TEXT COLLATE NOCASE
);

CREATE TABLE item_master (
    itemCode INTEGER PRIMARY KEY AUTOINCREMENT,
    itemName TEXT COLLATE NOCASE,
    sale_Price DOUBLE,
    opBal DOUBLE,
    groupId LONG,
    purchaseUnit LONG,
    saleUnit LONG,
    purchaseFactor DOUBLE,
    saleFactor DOUBLE
);

CREATE TABLE Units (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    UnitName TEXT COLLATE NOCASE
);

CREATE TABLE supplier_master (
    supplier_id LONG PRIMARY KEY,
    supplier_name TEXT COLLATE NOCASE,
    supplier_Ledger TEXT COLLATE NOCASE,
    debitor LONG,
    address TEXT COLLATE NOCASE,
    phone TEXT COLLATE NOCASE,
    mobile TEXT COLLATE NOCASE,
    email TEXT COLLATE NOCASE
);

CREATE TABLE supplier_item (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    supplier_id LONG,
    item_code LONG
);

CREATE TABLE purchase_master (
    purchase_id LONG PRIMARY KEY,
    supplier_id LONG,
    inv_date DATETIME,
    inv_no TEXT COLLATE NOCASE,
    tax DOUBLE,
    discount DOUBLE,
    acc_transNo LONG
);

CREATE TABLE purchase_details (
    trans_id INTEGER PRIMARY KEY AUTOINCREMENT,
    purchase_id LONG,
    item_code LONG,
    qty DOUBLE,
    rate DOUBLE
);

CREATE TABLE store_usage (
    trans_id LONG PRIMARY KEY,
    tdate DATETIME,
    adm_no TEXT COLLATE NOCASE,
    bill_amt DOUBLE,
    discount DOUBLE,
    tax DOUBLE,
    remarks TEXT COLLATE NOCASE,
    acc_transNo LONG
);

CREATE TABLE store_details (
    trans_id INTEGER PRIMARY KEY AUTOINCREMENT,
    store_usage_id LONG,
    item_code LONG,
    qty DOUBLE,
    rate DOUBLE
);

-- Setup, lookups and messaging

CREATE TABLE login (
    userid TEXT COLLATE NOCASE PRIMARY KEY,
    pwd TEXT COLLATE NOCASE,
    feeentry TEXT COLLATE NOCASE,
    feedelete TEXT COLLATE NOCASE,
    marksentry TEXT COLLATE NOCASE,
    marksmodify TEXT COLLATE NOCASE,
    marksdelete TEXT COLLATE NOCASE,
    attnentry TEXT COLLATE NOCASE,
    attndelete TEXT COLLATE NOCASE,
    storesentry TEXT COLLATE NOCASE,
    storesmodify TEXT COLLATE NOCASE,
    storesdelete TEXT COLLATE NOCASE,
    accountsentry TEXT COLLATE NOCASE,
    accountsmodify TEXT COLLATE NOCASE,
    accountsdelete TEXT COLLATE NOCASE,
    payrollentry TEXT COLLATE NOCASE,
    payrollmodify TEXT COLLATE NOCASE,
    payrolldelete TEXT COLLATE NOCASE
);

CREATE TABLE schoolname (
    schname TEXT COLLATE NOCASE,
    address1 TEXT COLLATE NOCASE,
    address2 TEXT COLLATE NOCASE,
    cityortown TEXT COLLATE NOCASE,
    phonenum TEXT COLLATE NOCASE,
    email TEXT COLLATE NOCASE,
    website TEXT COLLATE NOCASE,
    logo BLOB
);

CREATE TABLE ACADEMIC (
    ACADEMIC TEXT COLLATE NOCASE PRIMARY KEY,
    STDATE DATETIME,
    EDDATE DATETIME
);

CREATE TABLE cls (
    cls TEXT COLLATE NOCASE PRIMARY KEY
);

CREATE TABLE sec (
    SEC TEXT COLLATE NOCASE PRIMARY KEY
);

CREATE TABLE grp (
    grp TEXT COLLATE NOCASE PRIMARY KEY
);

CREATE TABLE MEDIUM (
    MEDIUM TEXT COLLATE NOCASE PRIMARY KEY
);

CREATE TABLE religion (
    religion TEXT COLLATE NOCASE PRIMARY KEY
);

CREATE TABLE Report_Cols (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    ReportName TEXT COLLATE NOCASE,
    ColumnName TEXT COLLATE NOCASE,
    ColumnHead TEXT COLLATE NOCASE,
    Selected BIT DEFAULT 0,
    OrderNo LONG
);

CREATE TABLE Emails (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    EmailId TEXT COLLATE NOCASE,
    Pwd TEXT COLLATE NOCASE,
    Port LONG,
    Host TEXT COLLATE NOCASE
);

CREATE TABLE EmailSettings (
    ReportName TEXT COLLATE NOCASE PRIMARY KEY,
    Email_Message MEMO COLLATE NOCASE
);

CREATE TABLE EmailsSent (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    ReportName TEXT COLLATE NOCASE,
    tDate DATETIME,
    Email TEXT COLLATE NOCASE,
    Message MEMO COLLATE NOCASE
);

CREATE TABLE MobileSMSSettings (
    ReportName TEXT COLLATE NOCASE PRIMARY KEY,
    SMS_Message MEMO COLLATE NOCASE
);

CREATE TABLE MobileSMS (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    ReportName TEXT COLLATE NOCASE,
    tDate DATETIME,
    MobileNo TEXT COLLATE NOCASE,
    Message MEMO COLLATE NOCASE
);

-- Old-style fee screens (Fee Collections, Fee Report, Fee Due Slips, Student Performance): the names
-- they read, joined to what the program's fee writers store.
-- Vocher_Trans: the receipts of Fee_TransactionClass.Insert as the old vouchers. Per paid instalment
-- (fee_transaction; its receipt is the fee_trans_main row of the same student and day that lists
-- the instalment) a CASH line (Sub_Voch_No 1) and a line under the fee's name (Sub_Voch_No 2), both
-- with the amount and paycode = the instalment's ID; a receipt's fine likewise under 'Fine', and its
-- concession as a CASH line less, and the transport months and extra fees it settled
-- (fee_trans_main.transportIds, extraIds) under 'TRANSPORT' and the extra fee's particulars, so a
-- day's CASH lines add up to what was received. Voch_No is
-- the receipt number, Admin_no the student's admin_no and trans_id, shown as INST.NO, the
-- instalment number. Read only: receipts are deleted in Fees > Student Receipts.
CREATE VIEW Vocher_Trans AS
SELECT t.instno AS trans_id, m.receiptNo AS Voch_No, m.tDate AS Voch_Dt, v.Sub_Voch_No, t.admin_No AS Admin_no,
    t.classfor, s.sec AS sectionfor, CASE v.Sub_Voch_No WHEN 1 THEN 'CASH' ELSE f.feename END AS accname,
    f.feename AS Trans_Type, m.payMode AS Narration, t.academicyear AS acadamicyear, t.amt AS debit, t.amt AS credit,
    t.ParticularId AS paycode, 1 AS Comp_No
FROM fee_transaction t
    INNER JOIN fee_trans_main m ON m.admin_no = t.admin_No AND m.tDate = t.tDate AND ',' || m.particularIds LIKE '%,' || t.ParticularId || ',%'
    INNER JOIN adm_feemaster f ON f.Id = t.feeId
    LEFT JOIN Adm_CurrentStudent s ON s.admin_no = t.admin_No
    CROSS JOIN (SELECT 1 AS Sub_Voch_No UNION ALL SELECT 2) v
UNION ALL
SELECT NULL, m.receiptNo, m.tDate, v.Sub_Voch_No, m.admin_no, s.yea, s.sec, CASE v.Sub_Voch_No WHEN 1 THEN 'CASH' ELSE 'Fine' END,
    'Fine', m.payMode, m.academicyear, m.fine, m.fine, NULL, 1
FROM fee_trans_main m
    LEFT JOIN Adm_CurrentStudent s ON s.admin_no = m.admin_no
    CROSS JOIN (SELECT 1 AS Sub_Voch_No UNION ALL SELECT 2) v
WHERE m.fine > 0
UNION ALL
SELECT NULL, m.receiptNo, m.tDate, 1, m.admin_no, s.yea, s.sec, 'CASH', 'Concession', c.remarks, m.academicyear,
    -c.concessionAmount, -c.concessionAmount, NULL, 1
FROM Concessions c
    INNER JOIN fee_trans_main m ON m.admin_no = c.admin_No AND m.receiptNo = c.receiptNo AND m.academicyear = c.academicyear
    LEFT JOIN Adm_CurrentStudent s ON s.admin_no = m.admin_no
WHERE c.concessionAmount <> 0
UNION ALL
SELECT NULL, m.receiptNo, m.tDate, v.Sub_Voch_No, m.admin_no, s.yea, s.sec, CASE v.Sub_Voch_No WHEN 1 THEN 'CASH' ELSE x.head END,
    x.head, m.payMode, m.academicyear, x.amount, x.amount, NULL, 1
FROM fee_trans_main m
    INNER JOIN (SELECT ID, adminNo, 'TRANSPORT' AS head, amount, 1 AS kind FROM transport_fee
        UNION ALL SELECT ID, adminNo, particulars, amount, 2 FROM extra_fee) x
        ON x.adminNo = m.admin_no AND ',' || CASE x.kind WHEN 1 THEN m.transportIds ELSE m.extraIds END LIKE '%,' || x.ID || ',%'
    LEFT JOIN Adm_CurrentStudent s ON s.admin_no = m.admin_no
    CROSS JOIN (SELECT 1 AS Sub_Voch_No UNION ALL SELECT 2) v;

-- Adm_classfeemaster.feename: the name of the instalment's fee, filled as FeeParticularsClass writes
-- the row without it, and kept as FeeMasterClass renames the fee.
CREATE TRIGGER Adm_classfeemaster_feename AFTER INSERT ON Adm_classfeemaster
BEGIN
    UPDATE Adm_classfeemaster SET feename = (SELECT feename FROM adm_feemaster WHERE Id = NEW.feeId) WHERE ID = NEW.ID AND feename IS NULL;
END;

CREATE TRIGGER adm_feemaster_feename AFTER UPDATE OF feename ON adm_feemaster
BEGIN
    UPDATE Adm_classfeemaster SET feename = NEW.feename WHERE feeId = NEW.Id;
END;
-- End of the old-style fee screens' names.

-- Rows a first start needs. The school row and the grades are entered at the first login.

-- The built-in user, first in the table (frmUsers locks row 0 and never deletes 'admin').
INSERT INTO login (userid, pwd, feeentry, feedelete, marksentry, marksmodify, marksdelete, attnentry, attndelete,
    storesentry, storesmodify, storesdelete, accountsentry, accountsmodify, accountsdelete, payrollentry, payrollmodify, payrolldelete)
VALUES ('admin', 'admin', 'Yes', 'Yes', 'Yes', 'Yes', 'Yes', 'Yes', 'Yes',
    'Yes', 'Yes', 'Yes', 'Yes', 'Yes', 'Yes', 'Yes', 'Yes', 'Yes');

INSERT INTO ACADEMIC (ACADEMIC, STDATE, EDDATE) VALUES ('2026-27', '2026-04-01 00:00:00', '2027-03-31 00:00:00');

-- The one group: settings offer no way to add groups, and the fee writers (class fees,
-- concessions, receipts) store every fee in group 'No', which the fee reports match to the student's.
INSERT INTO grp (grp) VALUES ('No');

-- First receipt number and one of the formats FeeSettingsForm offers.
INSERT INTO feereceiptype (feereceiptype, receiptFormat) VALUES (1, 'Month-Day-ReceiptNo');

-- Fields of the admission report (aliases of StudentAdminClass.GetAdmissions).
INSERT INTO Report_Cols (ReportName, ColumnName, ColumnHead, Selected, OrderNo) VALUES
    ('Admissions', 'AdminNo', 'Admission No', 1, 1),
    ('Admissions', 'AcademicYear', 'Academic Year', 0, NULL),
    ('Admissions', 'AdminDate', 'Admission Date', 0, NULL),
    ('Admissions', 'PresentClass', 'Present Class', 0, NULL),
    ('Admissions', 'StudentName', 'Student Name', 1, 2),
    ('Admissions', 'Gender', 'Gender', 1, 3),
    ('Admissions', 'DOB', 'Date of Birth', 1, 4),
    ('Admissions', 'Medium', 'Medium', 0, NULL),
    ('Admissions', 'Category', 'Category', 0, NULL),
    ('Admissions', 'IdMarks1', 'Identification Mark 1', 0, NULL),
    ('Admissions', 'IdMarks2', 'Identification Mark 2', 0, NULL),
    ('Admissions', 'Caste', 'Caste', 0, NULL),
    ('Admissions', 'Religion', 'Religion', 0, NULL),
    ('Admissions', 'CasteCategory', 'Caste Category', 0, NULL),
    ('Admissions', 'HostlerId', 'Hostel Id', 0, NULL),
    ('Admissions', 'Address', 'Address', 0, NULL),
    ('Admissions', 'City', 'City', 0, NULL),
    ('Admissions', 'State', 'State', 0, NULL),
    ('Admissions', 'Country', 'Country', 0, NULL),
    ('Admissions', 'Phone', 'Phone', 0, NULL),
    ('Admissions', 'Mobile', 'Mobile', 1, 8),
    ('Admissions', 'Email', 'Email', 0, NULL),
    ('Admissions', 'AdmissionClass', 'Admission Class', 0, NULL),
    ('Admissions', 'FatherName', 'Father Name', 1, 7),
    ('Admissions', 'F_Qualification', 'Father Qualification', 0, NULL),
    ('Admissions', 'F_Occupation', 'Father Occupation', 0, NULL),
    ('Admissions', 'MotherName', 'Mother Name', 0, NULL),
    ('Admissions', 'M_Qualification', 'Mother Qualification', 0, NULL),
    ('Admissions', 'M_Occupation', 'Mother Occupation', 0, NULL),
    ('Admissions', 'G_Name', 'Guardian Name', 0, NULL),
    ('Admissions', 'G_Relationship', 'Guardian Relationship', 0, NULL),
    ('Admissions', 'G_Qualification', 'Guardian Qualification', 0, NULL),
    ('Admissions', 'G_Occupation', 'Guardian Occupation', 0, NULL),
    ('Admissions', 'Cls', 'Class', 1, 5),
    ('Admissions', 'Sec', 'Section', 1, 6),
    ('Admissions', 'RollNo', 'Roll No', 0, NULL);

-- Message templates looked up by name; (Name) and <Name> are the variables the forms replace.
INSERT INTO EmailSettings (ReportName, Email_Message) VALUES
    ('Today Absents', 'Dear Parent, your ward (Student Name), Admission No (Admin No), Class (Class), was absent on (Date). Principal, (School Name), (Place)'),
    ('Absents Between Dates', 'Dear Parent, your ward (Student Name), Admission No (Admin No), Class (Class), was absent on (Absent Dates) between (From Date) and (To Date). Attendance percentage: (Per). Principal, (School Name), (Place)'),
    ('Attendance Between Dates', 'Dear Parent, the attendance of your ward (Student Name), Admission No (Admin No), Class (Class), from (From Date) to (To Date) is (Per) percent. Principal, (School Name), (Place)');

INSERT INTO MobileSMSSettings (ReportName, SMS_Message) VALUES
    ('Today Absents (AM Only)', 'Dear Parent, your ward <Student Name>, Adm No <Admin No>, Class <Class>, Roll No <Roll No>, was absent in the morning on <Date>.'),
    ('Today Absents (PM Only)', 'Dear Parent, your ward <Student Name>, Adm No <Admin No>, Class <Class>, Roll No <Roll No>, was absent in the afternoon on <Date>.'),
    ('Today Absents (AM and PM)', 'Dear Parent, your ward <Student Name>, Adm No <Admin No>, Class <Class>, Roll No <Roll No>, was absent for the whole day on <Date>.'),
    ('Today Absents (AM or PM)', 'Dear Parent, your ward <Student Name>, Adm No <Admin No>, Class <Class>, Roll No <Roll No>, was absent on <Date>.'),
    ('Absents Between Dates', 'Dear Parent, your ward <Student Name>, Adm No <Admin No>, Class <Class>, was absent on <Absent Dates> from <From Date> to <To Date>. Attendance: <Percentage>'),
    ('Attendance Between Dates', 'Dear Parent, attendance of your ward <Student Name>, Adm No <Admin No>, Class <Class>, Roll No <Roll No>, from <From Date> to <To Date>: <Percentage>');

-- Chart of accounts. OverHeads numbers follow HeadsForm (1 Asset, 2 Liability, 3 Income,
-- 4 Expense); OHType follows OverHeadTypesClass (1 Income, 2 Expense, 3 Asset, 4 Liabilities).
INSERT INTO OverHeads (OHNo, OHName, OHType) VALUES
    (1, 'Assets', 3),
    (2, 'Liabilities', 4),
    (3, 'Income', 1),
    (4, 'Expenses', 2);

-- Head numbers the code holds fixed: 12 cash and 10 bank (CommonClass, StoresForm), 31 suppliers
-- (HeadsClass), 37 fee ledgers (FeeMasterClass), 26 purchase accounts (PurchaseForm and
-- PurchaseReportsForm), 30 stores ledgers (StoresForm).
INSERT INTO heads (HId, HName, OHNo) VALUES
    (10, 'Bank', 1),
    (12, 'Cash', 1),
    (26, 'Purchases', 4),
    (30, 'Stores Sales', 3),
    (31, 'Sundry Creditors', 2),
    (37, 'Fees', 3),
    (38, 'Sundry Debtors', 1);

-- Ledgers: SHNo 26 (cash) and 36 (fee dues) are fixed in the fee reports (Fee_TransactionClass).
INSERT INTO subheads (SHNo, SHName, HNo, OHNo, OPBal, OPBalType) VALUES
    (26, 'Cash', 12, 1, 0, 'Dr'),
    (36, 'Fee Dues', 38, 1, 0, 'Dr');
INSERT INTO subheads (SHName, HNo, OHNo, OPBal, OPBalType) VALUES ('Bank', 10, 1, 0, 'Dr');

-- Tables of the program's own classes written from their callers:
-- AttendanceClass (student daily AM/PM attendance), ColumnsClass (chosen report columns),
-- ComPortSettingsClass (serial port of each SMS modem/phone).
CREATE TABLE Student_Attendance (
  Id INTEGER PRIMARY KEY AUTOINCREMENT,
  tDate DATETIME,
  admin_no LONG,
  cls TEXT COLLATE NOCASE,
  sec TEXT COLLATE NOCASE,
  academicyear TEXT COLLATE NOCASE,
  AM TEXT COLLATE NOCASE,
  PM TEXT COLLATE NOCASE,
  Remarks TEXT COLLATE NOCASE
);
CREATE TABLE Report_Columns (
  ReportName TEXT COLLATE NOCASE PRIMARY KEY,
  Columns MEMO COLLATE NOCASE
);
CREATE TABLE ComPortSettings (
  Id INTEGER PRIMARY KEY AUTOINCREMENT,
  MobileNo TEXT COLLATE NOCASE,
  CommPort TEXT COLLATE NOCASE
);

-- ---------------------------------------------------------------------------------------------
-- Student Performance (frmStufeeTransView), attendance and marks parts.
-- It looks a student's absences (attendance.adminno) and marks (exam_trans.idno) up by the typed
-- admission number, while AttendanceClass, MarksClass and frmAttendanceView key them by
-- admin_no. A numeric admission number therefore becomes the student's admin_no when no other
-- student holds that number, so that both keys agree.
CREATE TRIGGER Adm_CurrentStudent_admin_no AFTER INSERT ON Adm_CurrentStudent
WHEN NEW.admin_no1 <> '' AND NEW.admin_no1 NOT GLOB '*[^0-9]*' AND length(NEW.admin_no1) <= 9
    AND NOT EXISTS (SELECT 1 FROM Adm_CurrentStudent WHERE admin_no = CAST(NEW.admin_no1 AS INTEGER))
BEGIN
    UPDATE Adm_CurrentStudent SET admin_no = CAST(NEW.admin_no1 AS INTEGER) WHERE admin_no = NEW.admin_no;
END;
-- It lists the exams of the student's group (exam_master.grp), which MarksClass and frmExamEntry
-- never write: an exam takes the group of the students of its class and section.
CREATE TRIGGER exam_master_grp AFTER INSERT ON exam_master WHEN NEW.grp IS NULL
BEGIN
    UPDATE exam_master SET grp = (SELECT s.grp FROM Adm_CurrentStudent s INNER JOIN Adm_StudentClasses c ON s.admin_no1 = c.admin_no1
        WHERE c.academicyear = NEW.acyear AND c.yea = NEW.cls AND c.sec = NEW.sec AND s.medium = NEW.medium LIMIT 1) WHERE Id = NEW.Id;
END;
-- ---------------------------------------------------------------------------------------------
