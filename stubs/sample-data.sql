-- Sample data, standing in for what the rest of the hospital system records.
-- Loaded by stubs/start after src/App_Data/schema.sql.

INSERT INTO HOSPITAL (HO_CODE, HOC_NAME, HOC_ADD1, HOC_ADD2, HOC_ADD3, HOC_ADD4, HOC_DECIMAL, HOC_WEB_IMAGEPATH,
                      HOC_MAILSERVERIP, HOC_SMTPPORT, HOC_FLASHMAIL, HOC_MAILIDPWD, HOC_SSLENABLE)
VALUES ('H001', 'City General Hospital', '12 Park Road', 'Central District', '', 'Kochi 682001', 2,
        'http://127.0.0.1:8080/HospitalImages', '127.0.0.1', 2525, 'claims@hospital.example', '', '0'),
       ('A000', 'Riverside Clinic', '3 Canal Street', 'West Fort', '', 'Thrissur 680004', 3,
        'http://127.0.0.1:8080/HospitalImages/Riverside', '127.0.0.1', 2525, 'billing@riverside.example', '', '0');

INSERT INTO INS_COMPANY VALUES
    ('I001', 'Star Health Insurance', '5 Marine Drive', 'Mumbai', '022-5550101', 'claims@starhealth.example', 'Y'),
    ('I002', 'National Assurance', '9 Ring Road', 'Delhi', '', NULL, 'Y'),
    ('I003', 'Quiet Insurance', '3 Lake View', 'Pune', '', 'office@quiet.example', 'N'),
    ('I004', 'Unity Health', '21 Hill Road', 'Mumbai', '', 'mumbai@unity.example', 'Y'),
    ('I005', 'Unity Health', '8 Mall Road', 'Delhi', '', 'delhi@unity.example', 'Y');

INSERT INTO TPA VALUES
    ('T001', 'MediAssist TPA', '44 Residency Road', 'Bengaluru', '080-5550199', 'bills@mediassist.example', 'Y'),
    ('T002', 'Paper Only TPA', '7 Fort Street', 'Chennai', '', 'post@paperonly.example', 'N'),
    ('T003', 'Unity Health', '2 Lake Road', 'Kolkata', '', 'kolkata@unity.example', 'Y'),
    ('T004', 'Unity Health', '5 Beach Road', 'Chennai', '', 'chennai@unity.example', 'Y');

INSERT INTO CORP_CUSTOMER VALUES
    ('C001', 'H001', 'Acme Industries', 'Plot 17, Industrial Estate', 'Aluva', '0484-5550123', 'accounts@acme.example'),
    ('C002', 'H001', 'Bharat Textiles', 'Mill Road', 'Kalamassery', '', '');

INSERT INTO CREDIT_BILL VALUES
    ('OP1001', 'IP', 'PT0001', 'ANITA MENON', 'IP501', '2026-11-02', '2026-10-28', 'CL-7001', 'UH-9001', 25000.00, 2000.00, 23000.00),
    ('OP1002', 'OP', 'PT0002', 'RAJESH NAIR', '', '2026-11-05', '2026-11-05', 'CL-7002', 'UH-9002', 1800.50, 0, 1800.50),
    ('OP1003', 'IP', 'PT0003', 'MARY JOSEPH', 'IP502', '2026-11-09', '2026-11-03', 'CL-7003', 'UH-9003', 42000.00, 5000.00, 37000.00),
    ('OP1004', 'OP', 'PT0004', 'SURESH BABU', '', '2026-11-12', '2026-11-12', 'CL-7004', 'UH-9004', 950.00, 150.00, 800.00),
    ('OP1005', 'IP', 'PT0005', 'FATIMA RAHIM', 'IP503', '2026-11-15', '2026-11-11', 'CL-7005', 'UH-9005', 18000.00, 1000.00, 17000.00),
    ('OP1006', 'OP', 'PT0006', 'JOHN MATHEW', '', '2026-11-18', '2026-11-18', '', 'EMP-311', 2200.00, 200.00, 2000.00),
    ('OP1007', 'OP', 'PT0007', 'LATHA KRISHNAN', '', '2026-11-19', '2026-11-19', '', 'EMP-312', 1500.00, 0, 1500.00),
    ('OP1008', 'OP', 'PT0008', 'VINOD KUMAR', '', '2026-11-20', '2026-11-20', 'CL-7008', 'UH-9008', 3000.00, 500.00, 2500.00),
    ('OP1009', 'IP', 'PT0009', 'DEEPA S', 'IP504', '2026-11-21', '2026-11-17', 'CL-7009', 'UH-9009', 9000.00, 0, 9000.00),
    ('OP1010', 'OP', 'PT0010', 'ARUN PILLAI', '', '2026-11-22', '2026-11-22', 'CL-7010', 'UH-9010', 1200.00, 200.00, 1000.00),
    ('RC2001', 'IP', 'RP0001', 'NEHA VARMA', 'IP801', '2026-11-08', '2026-11-04', 'CL-8001', 'UH-9101', 15400.25, 400.00, 15000.25),
    ('OP1011', 'OP', 'PT0011', 'GEETHA RAO', '', '2026-11-23', '2026-11-23', 'CL-7011', 'UH-9011', 700.00, 0, 700.00),
    ('OP1012', 'OP', 'PT0012', 'KIRAN DAS', '', '2026-11-23', '2026-11-23', 'CL-7012', 'UH-9012', 900.00, 0, 900.00),
    ('OP1013', 'OP', 'PT0013', 'SAJAN PAUL', '', '2026-11-24', '2026-11-24', '', 'EMP-401', 1100.00, 100.00, 1000.00);

INSERT INTO INS_ECLAIMSUB (INN_SUBNO, HO_CODE, IND_SUBFROM, IND_SUBTO, INC_CODE, TPA_CODE, CU_CODE, INS_SEND_BY,
                           INS_COURIERNAME, INS_CONSITMENTNO, INS_SEND_DTE, INS_SEND_REMARK, INC_FILENAME,
                           INS_DESP_STATUS, INS_ACKN_EDATE, INS_ACKN_REMARK, INS_ACKN_USER) VALUES
    ('B0001', 'H001', '2026-11-01', '2026-11-10', 'I001', 'T001', NULL, 'C', 'Blue Courier', 'CN-448812',
     '2026-11-25', 'Originals with discharge summaries', 'claims_B0001.txt', 'S', NULL, NULL, NULL),
    ('B0002', 'H001', '2026-11-11', '2026-11-16', 'I001', NULL, NULL, 'H', 'Ravi Kumar', '',
     '2026-11-26', 'Handed over at the front desk', NULL, 'A', '2026-11-28', 'Received in full', 'U001'),
    ('B0003', 'H001', '2026-11-17', '2026-11-20', NULL, NULL, 'C001', 'M', '', '',
     '2026-11-27', 'Monthly staff bills', NULL, 'S', NULL, NULL, NULL),
    ('B0004', 'H001', '2026-11-01', '2026-11-22', 'I002', NULL, NULL, 'M', '', '',
     '2026-11-29', 'Resubmitted with queries answered', NULL, 'S', NULL, NULL, NULL),
    ('B0005', 'H001', '2026-11-20', '2026-11-22', 'I003', 'T002', NULL, 'C', 'Swift Couriers', 'SC-1002',
     '2026-11-30', '', NULL, 'S', NULL, NULL, NULL),
    ('B0006', 'A000', '2026-11-01', '2026-11-15', 'I001', 'T001', NULL, 'C', 'Blue Courier', 'CN-451190',
     '2026-11-28', 'Riverside Clinic claims', 'claims_B0006.txt', 'S', NULL, NULL, NULL),
    ('B0007', 'H001', '2026-11-23', '2026-11-23', 'I004', NULL, NULL, 'M', '', '',
     '2026-12-01', '', NULL, 'S', NULL, NULL, NULL),
    ('B0008', 'H001', '2026-11-23', '2026-11-23', 'I004', 'T003', NULL, 'M', '', '',
     '2026-12-01', '', NULL, 'S', NULL, NULL, NULL),
    ('B0009', 'H001', '2026-11-24', '2026-11-24', NULL, NULL, 'C002', 'M', '', '',
     '2026-12-02', '', NULL, 'S', NULL, NULL, NULL);

INSERT INTO INS_ECLAIMSUB_BILL VALUES
    ('B0001', 'OP1001'), ('B0001', 'OP1002'), ('B0001', 'OP1003'),
    ('B0002', 'OP1004'), ('B0002', 'OP1005'),
    ('B0003', 'OP1006'), ('B0003', 'OP1007'),
    ('B0004', 'OP1003'), ('B0004', 'OP1008'),
    ('B0005', 'OP1009'), ('B0005', 'OP1010'),
    ('B0006', 'RC2001'),
    ('B0007', 'OP1011'), ('B0008', 'OP1012'), ('B0009', 'OP1013');
