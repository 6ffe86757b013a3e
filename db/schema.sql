-- Schema of the e-claim remittance page, with the rows it needs to start.
DROP TABLE IF EXISTS remittance_line, remittance, bill, denial_code, tpa, insurance, users, eclaim_settings, hospital;

CREATE TABLE hospital (
    hoc_code       varchar(10) PRIMARY KEY,
    hoc_name       varchar(100) NOT NULL,
    head1          varchar(200),
    hoc_phone      varchar(40),
    hoc_senderid   varchar(40),
    hoc_ossenderid varchar(40),
    hoc_decimal    integer NOT NULL DEFAULT 2
);

CREATE TABLE eclaim_settings (
    paramid    varchar(40) PRIMARY KEY,
    paramvalue varchar(400)
);

CREATE TABLE users (
    user_code varchar(20) PRIMARY KEY,
    user_name varchar(100) NOT NULL,
    hoc_code  varchar(10) NOT NULL REFERENCES hospital
);

-- Payers: a remittance's SenderID is the payer id of the TPA or insurance company that sent it.
CREATE TABLE tpa (
    tpa_code varchar(20) PRIMARY KEY,
    tpa_name varchar(100) NOT NULL,
    payer_id varchar(40) NOT NULL
);

CREATE TABLE insurance (
    ins_code varchar(20) PRIMARY KEY,
    ins_name varchar(100) NOT NULL,
    payer_id varchar(40) NOT NULL
);

CREATE TABLE denial_code (
    denial_code varchar(20) PRIMARY KEY,
    denial_desc varchar(200) NOT NULL
);

-- The hospital's bills; claim_id is the Claim ID that the hospital sent for the bill.
CREATE TABLE bill (
    hoc_code  varchar(10) NOT NULL REFERENCES hospital,
    claim_id  varchar(40) NOT NULL,
    module    varchar(10) NOT NULL,
    bill_no   varchar(20) NOT NULL,
    bill_date date NOT NULL,
    PRIMARY KEY (hoc_code, claim_id)
);

CREATE TABLE remittance (
    rem_no      serial PRIMARY KEY,
    file_id     varchar(100),
    filename    varchar(200) NOT NULL,
    sender_id   varchar(40) NOT NULL,
    trans_date  timestamp NOT NULL,
    rec_count   integer NOT NULL,
    user_code   varchar(20),
    hoc_code    varchar(10) NOT NULL,
    upload_date timestamp NOT NULL DEFAULT now()
);

CREATE TABLE remittance_line (
    rem_no      integer NOT NULL REFERENCES remittance,
    slno        integer NOT NULL,
    claim_id    varchar(40) NOT NULL,
    module      varchar(10) NOT NULL,
    bill_no     varchar(20) NOT NULL,
    bill_date   date NOT NULL,
    payment_ref varchar(100),
    cpt_code    varchar(40),
    denial_code varchar(20),
    denial_desc varchar(200),
    net         numeric(14, 3) NOT NULL,
    paid        numeric(14, 3) NOT NULL,
    rej         numeric(14, 3) NOT NULL,
    PRIMARY KEY (rem_no, slno)
);

INSERT INTO hospital VALUES ('H01', 'City General Hospital', 'PO Box 100, Dubai', '+971 4 000 0000', 'MF1000', 'MF1000-OS', 2);
INSERT INTO users VALUES ('admin', 'Administrator', 'H01');
INSERT INTO eclaim_settings VALUES
    ('DHALINK', ''),
    ('DHAERXUPLOADFUNCTION', ''),
    ('DHALOGINNAME', 'hospital'),
    ('DHALOGINPASSWORD', 'hospital-pass'),
    ('DHADISPOSITIONFLAG', 'TEST'),
    ('DHAERXSEARCHFUNCTION', ''),
    ('DHAVALIDATETRANSLINK', ''),
    ('EAUTHLINK', ''),
    ('PHARMACYLOGINNAME', 'pharmacy'),
    ('PHARMACYLOGINPASSWORD', 'pharmacy-pass');
INSERT INTO denial_code VALUES
    ('CODE-010', 'Activity/diagnosis inconsistent with clinician specialty'),
    ('MNEC-003', 'Service is not clinically indicated based on good clinical practice'),
    ('PRCE-001', 'Payment is included in the allowance for another service');
