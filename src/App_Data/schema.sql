-- The tables that the Sent Batch Details page reads and writes (PostgreSQL).

CREATE TABLE HOSPITAL (
    HO_CODE           varchar(10) PRIMARY KEY,
    HOC_NAME          varchar(100) NOT NULL,
    HOC_ADD1          varchar(100),
    HOC_ADD2          varchar(100),
    HOC_ADD3          varchar(100),
    HOC_ADD4          varchar(100),
    HOC_DECIMAL       integer NOT NULL DEFAULT 2,   -- decimal places of amounts
    HOC_WEB_IMAGEPATH varchar(200),                 -- web address of the patient documents
    HOC_MAILSERVERIP  varchar(100),
    HOC_SMTPPORT      integer NOT NULL DEFAULT 25,
    HOC_FLASHMAIL     varchar(100),                 -- sender address
    HOC_MAILIDPWD     varchar(100),
    HOC_SSLENABLE     varchar(1) NOT NULL DEFAULT '0'
);

CREATE TABLE INS_COMPANY (
    INC_CODE     varchar(10) PRIMARY KEY,
    INC_DESC     varchar(100) NOT NULL,
    INC_ADD1     varchar(100),
    INC_ADD2     varchar(100),
    INC_PHONE    varchar(30),
    INC_EMAIL    varchar(100),
    INC_EMAILREQ varchar(1) NOT NULL DEFAULT 'Y'    -- 'N': the company takes no mail
);

CREATE TABLE TPA (
    TPA_CODE     varchar(10) PRIMARY KEY,
    TPA_NAME     varchar(100) NOT NULL,
    TPA_ADD1     varchar(100),
    TPA_ADD2     varchar(100),
    TPA_PHONE    varchar(30),
    TPA_EMAIL    varchar(100),
    TPA_EMAILREQ varchar(1) NOT NULL DEFAULT 'Y'
);

CREATE TABLE CORP_CUSTOMER (
    CUC_CODE  varchar(10) NOT NULL,
    HO_CODE   varchar(10) NOT NULL REFERENCES HOSPITAL,
    CUC_NAME  varchar(100) NOT NULL,
    CUC_ADD1  varchar(100),
    CUC_ADD2  varchar(100),
    CUC_PHONE varchar(30),
    CUC_EMAIL varchar(100),
    PRIMARY KEY (CUC_CODE, HO_CODE)
);

-- A credit bill of a patient.
CREATE TABLE CREDIT_BILL (
    OPNO           varchar(20) PRIMARY KEY,
    MODULE         varchar(10) NOT NULL,
    PTNO           varchar(20) NOT NULL,
    PATIENTNAME    varchar(100) NOT NULL,
    IPNO           varchar(20),
    OPDATE         date NOT NULL,
    VISITDATE      date,
    INSURANCECLAIM varchar(30),
    POCODE         varchar(30),
    NETAMOUNT      numeric(12,2) NOT NULL,
    RPN_PTPAYABLE  numeric(12,2) NOT NULL DEFAULT 0,
    CREDITAMOUNT   numeric(12,2) NOT NULL
);

-- A batch of credit bills sent to an insurance company, a TPA or a corporate customer.
CREATE TABLE INS_ECLAIMSUB (
    INN_SUBNO        varchar(20) PRIMARY KEY,
    HO_CODE          varchar(10) NOT NULL REFERENCES HOSPITAL,
    IND_SUBFROM      date NOT NULL,
    IND_SUBTO        date NOT NULL,
    INC_CODE         varchar(10) REFERENCES INS_COMPANY,
    TPA_CODE         varchar(10) REFERENCES TPA,
    CU_CODE          varchar(10),
    INS_SEND_BY      varchar(1) NOT NULL,   -- C courier, H by hand, else mail
    INS_COURIERNAME  varchar(100),
    INS_CONSITMENTNO varchar(50),
    INS_SEND_DTE     date NOT NULL,
    INS_SEND_REMARK  varchar(200),
    INC_FILENAME     varchar(200),          -- attachment, NULL when none
    INS_DESP_STATUS  varchar(1) NOT NULL DEFAULT 'S',   -- S sent, A acknowledged
    INS_ACKN_EDATE   date,
    INS_ACKN_REMARK  varchar(100),
    INS_ACKN_USER    varchar(20)
);

-- The bills in a batch. A bill sent again in a later batch is a resubmission.
CREATE TABLE INS_ECLAIMSUB_BILL (
    INN_SUBNO varchar(20) NOT NULL REFERENCES INS_ECLAIMSUB,
    OPNO      varchar(20) NOT NULL REFERENCES CREDIT_BILL,
    PRIMARY KEY (INN_SUBNO, OPNO)
);
