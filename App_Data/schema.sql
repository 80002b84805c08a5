-- Tables of the lab result parameter screen, for PostgreSQL. Loading it again keeps their rows.

-- The hospitals' billing counters (BillingBLL.GetCounter).
CREATE TABLE IF NOT EXISTS BILLING_COUNTER (
    CN_CODE varchar NOT NULL PRIMARY KEY,
    CNC_DESC varchar NOT NULL,
    HOSPITAL_CODE varchar NOT NULL
);

-- The labs (LabResultBLL.GetDefaultLab).
CREATE TABLE IF NOT EXISTS LAB (
    OU_CODE varchar NOT NULL PRIMARY KEY,
    BCC_DESC varchar NOT NULL
);

-- The lab technicians, by hospital and lab (LabResultBLL.GetLabTechnician).
CREATE TABLE IF NOT EXISTS LAB_TECHNICIAN (
    LT_CODE varchar NOT NULL PRIMARY KEY,
    LTC_DESC varchar NOT NULL,
    HOSPITAL_CODE varchar,
    OU_CODE varchar
);

-- One row of parameters a hospital and lab; a column for each property of LABParameterSettingDTO.
CREATE TABLE IF NOT EXISTS LAB_PARAMETER_SETTING (
    MultiHospitalCode varchar NOT NULL,
    Ou_Code varchar NOT NULL,
    UserCode varchar,
    DefaultLab varchar,
    DefaultLabTechnician varchar,
    PendingProDispDuration integer,
    InterfaceFrmDateBeforeCrnDate integer,
    LastResultDetlDays integer,
    TestResultDispFromCrntDate integer,
    EnableSrvceNosearch varchar(1),
    SCFromBilling varchar(1),
    AllowMechineResltForEntryUser varchar(1),
    ShwPanicAlert varchar(1),
    WorkListRequired varchar(1),
    PrintPageBreak varchar(1),
    OrgGrpWiseAntiEntry varchar(1),
    ResltDelInResltPrint varchar(1),
    OutsideResultEntry varchar(1),
    ShowCancelReason varchar(1),
    TestGroupWiseFilter varchar(1),
    CheckedUserForMacineResultPrint varchar(1),
    LBCode varchar,
    AgeRequired varchar,
    IPBillCounter varchar,
    ResultVerification varchar,
    SampNoGenType varchar,
    GroupwiseView varchar,
    SCRequired varchar,
    SampNoGeneration varchar,
    ShowAllSampAsMarked varchar,
    HistoPathoSamNoGen varchar,
    PrintStatusRV varchar,
    DblVerfiTestCaption varchar,
    DefltResultDelvRemarks varchar,
    ResultPrintFooterNote varchar,
    BillCounterPresent varchar,
    AcceAuthRequired varchar,
    blcksampleforpendingopbill varchar,
    HistoPathologySeparateList varchar,
    PanicResultAfterDRview varchar,
    ShowInterpretation varchar,
    ShowPagenumber varchar,
    ShowPagenumbertype varchar,
    MinintubatorConcentrationYN varchar,
    SendSMSResultReady varchar,
    formattedformpathologist varchar,
    CallPatient varchar,
    CallMode varchar,
    AutoResultVerify varchar,
    PRIMARY KEY (MultiHospitalCode, Ou_Code)
);

-- The microbiology settings of a hospital and lab (LabResultBLL.SaveMicrobiologySettings).
CREATE TABLE IF NOT EXISTS MICROBIOLOGY_SETTING (
    HOSPITAL_CODE varchar NOT NULL,
    OU_CODE varchar NOT NULL,
    ORG_GRP_WISE_ANTI_ENTRY varchar(1),
    MIN_INTUBATOR_CONCENTRATION varchar(1),
    PRIMARY KEY (HOSPITAL_CODE, OU_CODE)
);
