-- The tables of the Sclero patient record page. Run by the start and test scripts; safe to run again.

-- Patient master, kept by patient registration (outside this page).
CREATE TABLE IF NOT EXISTS mrd_patient (
    ptc_ptno    varchar(20) PRIMARY KEY,
    sac_alias   varchar(10),
    ptc_ptname  varchar(100) NOT NULL,
    ptc_gender  varchar(10),
    ptd_dob     date,
    ptc_loadd1  varchar(100),
    ptc_loadd2  varchar(100),
    ptc_loadd3  varchar(100),
    ptc_loadd4  varchar(100),
    ptc_mobile  varchar(20)
);

-- One row a course of sclerotherapy; list columns hold values joined by '|'.
CREATE TABLE IF NOT EXISTS sclero_patient (
    pt_no               varchar(20) NOT NULL REFERENCES mrd_patient (ptc_ptno),
    spn_courseno        integer NOT NULL,
    vsc_slno            varchar(20),
    ip_no               varchar(20),
    do_code             varchar(20),
    spn_weight          numeric,
    spn_height          numeric,
    spn_bmi             numeric,
    spc_occup           varchar(100),
    spd_doa             date,
    spd_dod             date,
    spd_opdate          date,
    spc_history         varchar(100),
    spc_lftprescomplnt  varchar(100),
    spc_rgtprescomplnt  varchar(100),
    spc_isgenbakground  char(1),
    spc_genticbkground  varchar(100),
    spc_ltceap          varchar(20),
    spc_rtceap          varchar(20),
    spc_bp              varchar(20),
    spc_blood           varchar(100),
    spc_lftcolordoppler varchar(200),
    spc_rgtcolordoppler varchar(200),
    spc_ecg             varchar(200),
    spd_therapydate     date,
    spc_therapyon       char(1),
    spd_lftprocddate    date,
    spc_lftprocdno      varchar(10),
    spd_rgtprocddate    date,
    spc_rgtprocdno      varchar(10),
    spc_procdofferto    varchar(100),
    spc_remarks         varchar(1000),
    spc_drugused        varchar(10),
    spc_skintest        char(1),
    spc_fondoparinex    char(1),
    spc_adversreactns   varchar(100),
    spc_consultations   varchar(3500),
    spc_notes           varchar(2800),
    spc_prevsurgery     varchar(2800),
    spc_referrdfrom     varchar(100),
    spc_samplergcb      varchar(10),
    spd_classattended   date,
    PRIMARY KEY (pt_no, spn_courseno)
);

CREATE TABLE IF NOT EXISTS sclero_followup (
    pt_no              varchar(20) NOT NULL,
    spn_courseno       integer NOT NULL,
    spn_order          integer NOT NULL,
    spd_followupdate   date,
    spc_remarks        varchar(500),
    spc_investigations varchar(100),
    FOREIGN KEY (pt_no, spn_courseno) REFERENCES sclero_patient (pt_no, spn_courseno)
);

-- The out-patient consultation a course was saved from.
CREATE TABLE IF NOT EXISTS sclero_opconsult (
    pt_no         varchar(20) NOT NULL,
    do_code       varchar(20),
    vsc_slno      varchar(20),
    vsd_visitdate date,
    spn_courseno  integer NOT NULL,
    UNIQUE (pt_no, vsc_slno)
);
