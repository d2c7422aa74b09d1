CREATE TABLE IF NOT EXISTS admissions (
    pt_no TEXT NOT NULL,
    visit_no TEXT NOT NULL,
    do_code TEXT NOT NULL
);
CREATE TABLE IF NOT EXISTS discharges (
    pt_no TEXT NOT NULL,
    visit_no TEXT NOT NULL,
    extslno TEXT,
    do_code TEXT,
    disc_status TEXT,
    disc_remarks TEXT,
    progress_date TEXT
);
