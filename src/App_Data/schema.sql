-- The out-patient visit search's tables: the filter lists, patients, doctors and visits.

CREATE TABLE hospitalsettings (
    hs_ptprefix varchar(10) NOT NULL,
    hs_ptdigits integer NOT NULL
);
INSERT INTO hospitalsettings VALUES ('OP', 6);

CREATE TABLE salutation (sa_code varchar(10) PRIMARY KEY, sa_alias varchar(20) NOT NULL);
CREATE TABLE patienttype (ptc_type varchar(10) PRIMARY KEY, ptc_desc varchar(50) NOT NULL);
CREATE TABLE speciality (sp_code varchar(10) PRIMARY KEY, sp_name varchar(50) NOT NULL);
CREATE TABLE occupation (oc_code varchar(10) PRIMARY KEY, oc_name varchar(50) NOT NULL);
CREATE TABLE organisation (or_code varchar(10) PRIMARY KEY, or_name varchar(100) NOT NULL);
CREATE TABLE refhospital (rh_code varchar(10) PRIMARY KEY, rhc_desc varchar(100) NOT NULL);
CREATE TABLE refdoctor (
    do_code varchar(10) PRIMARY KEY,
    doc_name varchar(100) NOT NULL,
    rh_code varchar(10) REFERENCES refhospital
);

CREATE TABLE doctor (
    do_code varchar(10) PRIMARY KEY,
    doc_name varchar(100) NOT NULL,
    sp_code varchar(10) REFERENCES speciality,
    room varchar(20)
);

CREATE TABLE patient (
    pt_no varchar(20) PRIMARY KEY,
    sa_code varchar(10) REFERENCES salutation,
    ptc_ptname varchar(100) NOT NULL,
    ptc_sex varchar(10),
    ptd_dob date,
    ptc_type varchar(10) REFERENCES patienttype,
    ptc_lophone varchar(20),
    ptc_mobile varchar(20),
    ptc_email varchar(100),
    ptc_employeeid varchar(20),
    oc_code varchar(10) REFERENCES occupation,
    or_code varchar(10) REFERENCES organisation,
    ptc_policyno varchar(30),
    ptd_policyfrom date,
    ptc_insurance varchar(100),
    ptc_guardian varchar(100)
);

-- vsc_first: N for a new visit, F or R for a revisit; vsc_dora: Appointment or Direct.
CREATE TABLE visitdetl (
    pt_no varchar(20) NOT NULL REFERENCES patient,
    do_code varchar(10) NOT NULL REFERENCES doctor,
    vsd_date date NOT NULL,
    vsd_apptime time,
    vsn_token integer,
    vsc_first char(1) NOT NULL,
    vsc_dora varchar(20),
    vsc_refreqhocode varchar(10) REFERENCES refhospital,
    vsc_refreqdocode varchar(10) REFERENCES refdoctor
);
