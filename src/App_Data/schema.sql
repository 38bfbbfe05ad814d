-- The Vitals page's tables and the rows it needs to run. Safe to apply again.
CREATE TABLE IF NOT EXISTS users (
    us_code varchar(20) PRIMARY KEY,
    username varchar(100) NOT NULL
);

-- One reading a row. The page stores 0 for a value that was not entered; a reading recorded
-- elsewhere may leave its temperature NULL.
CREATE TABLE IF NOT EXISTS vitals (
    na_slno serial PRIMARY KEY,
    na_code varchar(10) NOT NULL DEFAULT 'VT',
    pt_no varchar(20) NOT NULL,
    do_code varchar(20),
    us_code varchar(20),
    visit_no varchar(20),
    visit_date date,
    visit_status varchar(10),
    ent_date timestamp NOT NULL,
    temperature numeric DEFAULT 0,
    pulse numeric NOT NULL DEFAULT 0,
    respiration numeric NOT NULL DEFAULT 0,
    sbp numeric NOT NULL DEFAULT 0,
    dbp numeric NOT NULL DEFAULT 0,
    weight numeric NOT NULL DEFAULT 0,
    height numeric NOT NULL DEFAULT 0,
    bmi numeric NOT NULL DEFAULT 0,
    bsa numeric NOT NULL DEFAULT 0,
    hr numeric NOT NULL DEFAULT 0,
    headc numeric NOT NULL DEFAULT 0,
    birthweight numeric NOT NULL DEFAULT 0,
    waistc numeric NOT NULL DEFAULT 0,
    hipc numeric NOT NULL DEFAULT 0,
    midarmc numeric NOT NULL DEFAULT 0,
    headneckc numeric NOT NULL DEFAULT 0,
    spo2 numeric NOT NULL DEFAULT 0,
    crt numeric NOT NULL DEFAULT 0,
    bglevel numeric NOT NULL DEFAULT 0,
    painscore numeric NOT NULL DEFAULT 0,
    ews numeric NOT NULL DEFAULT 0
);

-- Normal (_min/_max) and alarm (_panic_) ranges by patient type; 'OP' is outpatients.
CREATE TABLE IF NOT EXISTS vitals_range (
    patient_type varchar(2) PRIMARY KEY,
    temp_norm_min numeric NOT NULL,
    temp_norm_max numeric NOT NULL,
    temp_panic_min numeric NOT NULL,
    temp_panic_max numeric NOT NULL,
    pulse_norm_min numeric NOT NULL,
    pulse_norm_max numeric NOT NULL,
    pulse_panic_min numeric NOT NULL,
    pulse_panic_max numeric NOT NULL,
    resp_norm_min numeric NOT NULL,
    resp_norm_max numeric NOT NULL,
    resp_panic_min numeric NOT NULL,
    resp_panic_max numeric NOT NULL,
    sbp_norm_min numeric NOT NULL,
    sbp_norm_max numeric NOT NULL,
    sbp_panic_min numeric NOT NULL,
    sbp_panic_max numeric NOT NULL,
    dbp_norm_min numeric NOT NULL,
    dbp_norm_max numeric NOT NULL,
    dbp_panic_min numeric NOT NULL,
    dbp_panic_max numeric NOT NULL,
    weight_min numeric NOT NULL,
    weight_max numeric NOT NULL,
    weight_panic_min numeric NOT NULL,
    weight_panic_max numeric NOT NULL,
    height_min numeric NOT NULL,
    height_max numeric NOT NULL,
    height_panic_min numeric NOT NULL,
    height_panic_max numeric NOT NULL,
    hr_min numeric NOT NULL,
    hr_max numeric NOT NULL,
    hr_panic_min numeric NOT NULL,
    hr_panic_max numeric NOT NULL,
    headc_min numeric NOT NULL,
    headc_max numeric NOT NULL,
    headc_panic_min numeric NOT NULL,
    headc_panic_max numeric NOT NULL,
    birthweight_min numeric NOT NULL,
    birthweight_max numeric NOT NULL,
    birthweight_panic_min numeric NOT NULL,
    birthweight_panic_max numeric NOT NULL,
    waistc_min numeric NOT NULL,
    waistc_max numeric NOT NULL,
    waistc_panic_min numeric NOT NULL,
    waistc_panic_max numeric NOT NULL,
    hipc_min numeric NOT NULL,
    hipc_max numeric NOT NULL,
    hipc_panic_min numeric NOT NULL,
    hipc_panic_max numeric NOT NULL,
    midarm_min numeric NOT NULL,
    midarm_max numeric NOT NULL,
    midarm_panic_min numeric NOT NULL,
    midarm_panic_max numeric NOT NULL,
    headneckc_min numeric NOT NULL,
    headneckc_max numeric NOT NULL,
    headneckc_panic_min numeric NOT NULL,
    headneckc_panic_max numeric NOT NULL,
    spo2_norm_min numeric NOT NULL,
    spo2_norm_max numeric NOT NULL,
    spo2_panic_min numeric NOT NULL,
    spo2_panic_max numeric NOT NULL,
    crt_min numeric NOT NULL,
    crt_max numeric NOT NULL,
    crt_panic_min numeric NOT NULL,
    crt_panic_max numeric NOT NULL,
    bloodglucose_min numeric NOT NULL,
    bloodglucose_max numeric NOT NULL,
    bloodglucose_panic_min numeric NOT NULL,
    bloodglucose_panic_max numeric NOT NULL,
    painscore_min numeric NOT NULL,
    painscore_max numeric NOT NULL,
    painscore_panic_min numeric NOT NULL,
    painscore_panic_max numeric NOT NULL,
    vnn_ewsnorm_min numeric NOT NULL,
    vnn_ewsnorm_max numeric NOT NULL,
    vnn_ewspanic_min numeric NOT NULL,
    vnn_ewspanic_max numeric NOT NULL
);
INSERT INTO vitals_range (patient_type, temp_norm_min, temp_norm_max, temp_panic_min, temp_panic_max, pulse_norm_min, pulse_norm_max, pulse_panic_min, pulse_panic_max, resp_norm_min, resp_norm_max, resp_panic_min, resp_panic_max, sbp_norm_min, sbp_norm_max, sbp_panic_min, sbp_panic_max, dbp_norm_min, dbp_norm_max, dbp_panic_min, dbp_panic_max, weight_min, weight_max, weight_panic_min, weight_panic_max, height_min, height_max, height_panic_min, height_panic_max, hr_min, hr_max, hr_panic_min, hr_panic_max, headc_min, headc_max, headc_panic_min, headc_panic_max, birthweight_min, birthweight_max, birthweight_panic_min, birthweight_panic_max, waistc_min, waistc_max, waistc_panic_min, waistc_panic_max, hipc_min, hipc_max, hipc_panic_min, hipc_panic_max, midarm_min, midarm_max, midarm_panic_min, midarm_panic_max, headneckc_min, headneckc_max, headneckc_panic_min, headneckc_panic_max, spo2_norm_min, spo2_norm_max, spo2_panic_min, spo2_panic_max, crt_min, crt_max, crt_panic_min, crt_panic_max, bloodglucose_min, bloodglucose_max, bloodglucose_panic_min, bloodglucose_panic_max, painscore_min, painscore_max, painscore_panic_min, painscore_panic_max, vnn_ewsnorm_min, vnn_ewsnorm_max, vnn_ewspanic_min, vnn_ewspanic_max)
VALUES ('OP', 97, 99.5, 95, 104, 60, 100, 40, 140, 12, 20, 8, 30, 90, 140, 70, 180, 60, 90, 40, 120, 2, 200, 1, 300, 40, 220, 30, 250, 60, 100, 40, 160, 30, 60, 25, 70, 2.5, 4.5, 1, 6, 50, 120, 40, 180, 60, 130, 40, 180, 20, 35, 10, 50, 30, 45, 20, 60, 95, 100, 85, 100, 1, 2, 0.5, 4, 70, 140, 40, 400, 0, 3, 0, 7, 0, 4, 0, 6)
ON CONFLICT DO NOTHING;

-- One row: the hospital's unit of temperature, 'F' or 'C'.
CREATE TABLE IF NOT EXISTS hospital_settings (
    default_unit_of_temp char(1) NOT NULL
);
INSERT INTO hospital_settings SELECT 'F' WHERE NOT EXISTS (SELECT 1 FROM hospital_settings);

CREATE TABLE IF NOT EXISTS doctor_settings (
    do_code varchar(20) PRIMARY KEY,
    show_vitals_in_right_panel char(1) NOT NULL DEFAULT 'N'
);

-- Outpatient visits: vsc_status 'C' is completed, 'O' open; reconsult 'Y' flags a reconsultation.
CREATE TABLE IF NOT EXISTS op_visit (
    visit_no varchar(20) NOT NULL,
    pt_no varchar(20) NOT NULL,
    do_code varchar(20) NOT NULL,
    vsc_status char(1) NOT NULL DEFAULT 'O',
    reconsult char(1) NOT NULL DEFAULT 'N',
    rslt_ready char(1) NOT NULL DEFAULT 'N',
    PRIMARY KEY (visit_no, do_code)
);
