-- The tables that the RE / Pending Screening page reads and writes. Safe to apply again.
CREATE TABLE IF NOT EXISTS bb_lab_technician (
    lt_code   varchar(20) PRIMARY KEY,
    ltc_desc  varchar(100) NOT NULL,
    user_code varchar(20)            -- the user whose default technician this is
);

CREATE TABLE IF NOT EXISTS bb_blood_infection (
    bic_code varchar(20) PRIMARY KEY,
    bic_name varchar(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS bb_back_front_type (
    bbfd_code varchar(20) PRIMARY KEY,
    bbfd_name varchar(100) NOT NULL
);

-- One row: hemoglobin limits and blood-volume limits.
CREATE TABLE IF NOT EXISTS bb_hemo_limit (
    hemo_lower_limit numeric(5,2) NOT NULL,
    hemo_upper_limit numeric(5,2) NOT NULL,
    mw45to55bv       integer NOT NULL,
    mwabove55bv      integer NOT NULL,
    fwabove45bv      integer NOT NULL
);

-- The bags in stock; issuestatus is NULL until the bag is screened, then Y, U or H.
CREATE TABLE IF NOT EXISTS bb_stock_detail (
    bcsd_bag_no         varchar(30) NOT NULL,
    bcsd_ho_code        varchar(20) NOT NULL,
    bcsd_rack_code      varchar(20) NOT NULL,
    segment_no          varchar(30),
    lot_no              varchar(30),
    blood_group_code    varchar(10),
    blood_group_name    varchar(50),
    blood_volume        integer,
    component_code      varchar(20),
    component_type_code varchar(20),
    component_name      varchar(100),
    expiry_date         date,
    issuestatus         char(1),
    bcsd_remarks        text,
    PRIMARY KEY (bcsd_bag_no, bcsd_ho_code)
);

CREATE TABLE IF NOT EXISTS bb_rescreening (
    bbrs_id         serial PRIMARY KEY,
    bbrs_bag_no     varchar(30) NOT NULL,
    bbrs_ho_code    varchar(20) NOT NULL,
    bbrs_screendate date NOT NULL,
    bbrs_status     char(1) NOT NULL,
    bbrs_remarks    text,
    bbrs_user       varchar(20)
);
