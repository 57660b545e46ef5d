-- The page's database: the in-patient record that the banner reads and the particulate reports.
-- Loading it again changes nothing.

CREATE TABLE IF NOT EXISTS ip_patient (
    ip_no           varchar(20) PRIMARY KEY,
    pt_no           varchar(20) NOT NULL,
    patient_name    varchar(100) NOT NULL,
    sex             char(1) NOT NULL,
    birth_date      date NOT NULL,
    doctor_name     varchar(100) NOT NULL,
    nursing_station varchar(60) NOT NULL,
    room_type       varchar(60) NOT NULL,
    rmc_desc        varchar(60),
    bed_no          varchar(20) NOT NULL,
    bed_code        varchar(20) NOT NULL,
    admit_date      timestamp NOT NULL
);

CREATE TABLE IF NOT EXISTS iv_particulate (
    ipn_slno              serial PRIMARY KEY,
    pt_no                 varchar(20) NOT NULL,
    ip_no                 varchar(20) NOT NULL,
    do_code               varchar(20),
    bd_code               varchar(20),
    us_code               varchar(20),
    ipd_date              timestamp NOT NULL,
    ipc_status            varchar(1),
    ipc_solution          varchar(40) NOT NULL,
    ipc_batchno           varchar(40),
    ipc_company           varchar(40),
    ipc_medicineadded     char(1),
    it_code               varchar(100),
    ipd_starttime         timestamp NOT NULL,
    ipd_particlenoticed   timestamp NOT NULL,
    ipc_startedperson     varchar(40),
    ipc_noticedperson     varchar(40),
    ipc_actiondiscontinue char(1),
    ipc_actionseal        char(1),
    ipc_actionsendns      char(1),
    ipc_actioninform      char(1),
    ipc_pharmacyuscode    varchar(20),
    ipc_receiveperson     varchar(40),
    ipd_receiptdate       timestamp,
    ipc_pharmacyaction    varchar(500),
    ipc_finalreport       varchar(500),
    ipc_nsinform          varchar(500),
    ipc_supervisorinform  char(1),
    ipc_cancelled         char(1)
);

INSERT INTO ip_patient VALUES
    ('IP1001', 'PT5001', 'Anita Menon', 'F', '1984-03-12', 'Ravi Kumar', 'General Ward', 'Semi Private', 'Room 12', 'B-12-2', 'BD0122', '2026-12-10 09:30'),
    ('IP1002', 'PT5002', 'Joseph Mathew', 'M', '1957-11-02', 'Leela Nair', 'Cardiac ICU', 'ICU', NULL, 'ICU-4', 'BD0404', '2026-12-14 22:15')
ON CONFLICT (ip_no) DO NOTHING;
