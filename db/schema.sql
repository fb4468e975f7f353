-- Tables that the cross-match status screen reads and writes (PostgreSQL).

CREATE TABLE IF NOT EXISTS patient (
    ho_code      varchar(10)  NOT NULL,
    pt_no        varchar(20)  NOT NULL,
    name         varchar(100) NOT NULL,
    age          integer,
    gender       varchar(10)  NOT NULL,
    blood_group  varchar(10),
    PRIMARY KEY (ho_code, pt_no)
);

-- An admission is current while it has no discharge time.
CREATE TABLE IF NOT EXISTS admission (
    ho_code       varchar(10) NOT NULL,
    ip_no         varchar(20) NOT NULL,
    pt_no         varchar(20) NOT NULL,
    bed_no        varchar(20),
    discharged_at timestamp,
    PRIMARY KEY (ho_code, ip_no)
);

CREATE TABLE IF NOT EXISTS doctor (
    doctor_code  varchar(20)  PRIMARY KEY,
    name         varchar(100) NOT NULL,
    department   varchar(100) NOT NULL
);

-- crossmatch_complete is 'F' once the request is ended.
CREATE TABLE IF NOT EXISTS blood_request (
    ho_code             varchar(10)  NOT NULL,
    request_code        varchar(20)  NOT NULL,
    pt_no               varchar(20)  NOT NULL,
    doctor_code         varchar(20)  NOT NULL REFERENCES doctor,
    indication          varchar(200) NOT NULL,
    requested_at        timestamp    NOT NULL,
    required_at         timestamp    NOT NULL,
    crossmatch_complete char(1),
    PRIMARY KEY (ho_code, request_code)
);

CREATE TABLE IF NOT EXISTS blood_request_component (
    ho_code      varchar(10) NOT NULL,
    request_code varchar(20) NOT NULL,
    component    varchar(50) NOT NULL,
    units        integer     NOT NULL,
    PRIMARY KEY (ho_code, request_code, component),
    FOREIGN KEY (ho_code, request_code) REFERENCES blood_request
);

CREATE TABLE IF NOT EXISTS blood_bag (
    ho_code      varchar(10) NOT NULL,
    bag_no       varchar(20) NOT NULL,
    pint_no      varchar(20) NOT NULL,
    component    varchar(50) NOT NULL,
    blood_group  varchar(10) NOT NULL,
    volume       integer     NOT NULL,
    PRIMARY KEY (ho_code, bag_no)
);

CREATE TABLE IF NOT EXISTS nurse (
    nr_slno      integer      PRIMARY KEY,
    nr_name      varchar(100) NOT NULL
);

-- A bag cross-matched for a request, and what became of it: issue, return_stock and unuseful are
-- 'T' or 'F', partial_issue 'Y' or 'N' with the volume partly issued.
CREATE TABLE IF NOT EXISTS cross_match (
    ho_code        varchar(10)  NOT NULL,
    request_code   varchar(20)  NOT NULL,
    bag_no         varchar(20)  NOT NULL,
    saline_major   varchar(20)  NOT NULL DEFAULT '',
    saline_minor   varchar(20)  NOT NULL DEFAULT '',
    bovine_major   varchar(20)  NOT NULL DEFAULT '',
    bovine_minor   varchar(20)  NOT NULL DEFAULT '',
    combs_major    varchar(20)  NOT NULL DEFAULT '',
    combs_minor    varchar(20)  NOT NULL DEFAULT '',
    remarks        varchar(500) NOT NULL DEFAULT '',
    issue          char(1)      NOT NULL DEFAULT 'F',
    return_stock   char(1)      NOT NULL DEFAULT 'F',
    unuseful       char(1)      NOT NULL DEFAULT 'F',
    partial_issue  char(1)      NOT NULL DEFAULT 'N',
    partial_volume integer,
    status_remarks varchar(200) NOT NULL DEFAULT '',
    action_time    timestamp,
    bill_no        varchar(20),
    ip_no          varchar(20),
    nurse          integer      REFERENCES nurse,
    user_code      varchar(20),
    outlet_code    varchar(20),
    PRIMARY KEY (ho_code, request_code, bag_no),
    FOREIGN KEY (ho_code, request_code) REFERENCES blood_request,
    FOREIGN KEY (ho_code, bag_no) REFERENCES blood_bag
);

CREATE TABLE IF NOT EXISTS bill (
    ho_code      varchar(10)   NOT NULL,
    bill_no      varchar(20)   NOT NULL,
    bill_date    date          NOT NULL,
    pt_no        varchar(20)   NOT NULL,
    gross_amount numeric(12,2) NOT NULL,
    PRIMARY KEY (ho_code, bill_no, bill_date)
);

-- A row makes a field of a screen mandatory, such as CROSS MATCH DETAILS / BB_Billno of module BB.
CREATE TABLE IF NOT EXISTS mandatory_field (
    module_code  varchar(10)  NOT NULL,
    mdc_screen   varchar(100) NOT NULL,
    mdc_field    varchar(100) NOT NULL,
    PRIMARY KEY (module_code, mdc_screen, mdc_field)
);
