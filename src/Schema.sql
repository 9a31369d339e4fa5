-- The tables that the Store Issue Marking page reads. Loaded by the start command; safe to load again.
CREATE TABLE IF NOT EXISTS outlet (
    ouc_code varchar(20) PRIMARY KEY,
    ouc_desc varchar(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS store (
    psc_code varchar(20) PRIMARY KEY,
    psc_desc varchar(100) NOT NULL
);

-- An issue of goods from a store to an outlet, against its store requisition.
CREATE TABLE IF NOT EXISTS store_issue (
    issue_no varchar(20) PRIMARY KEY,
    req_no varchar(20) NOT NULL,
    issue_date date NOT NULL,
    sr_no varchar(20),
    ouc_code varchar(20) NOT NULL REFERENCES outlet,
    psc_code varchar(20) NOT NULL REFERENCES store,
    issued_by varchar(50),
    received_by varchar(50)
);
