-- loggerData.db: the tables that the car's data logger writes and SmartTelemetry reads.

-- One row per lap. lap_time in ms, ave_v in hundredths of a volt (745 = 7.45 V), ave_c in tenths
-- of an ampere, temp_1 and temp_2 in tenths of a degree (NULL when the logger has no sensor).
CREATE TABLE t_logdata (
    run_no   INTEGER NOT NULL,
    lap_no   INTEGER NOT NULL,
    lap_time INTEGER,
    rpm_sum  INTEGER,
    ave_v    INTEGER,
    ave_c    INTEGER,
    temp_1   INTEGER,
    temp_2   INTEGER,
    PRIMARY KEY (run_no, lap_no)
);

-- One row per run; rec_date_time is text 'yyyy-MM-dd HH:mm:ss'.
CREATE TABLE t_run_info (
    run_no        INTEGER PRIMARY KEY,
    rec_date_time TEXT,
    title         TEXT,
    memo          TEXT
);

-- Sequence numbers; id_name 'run_no' holds the current run.
CREATE TABLE sys_id_seq (
    id_name TEXT PRIMARY KEY,
    value   INTEGER NOT NULL
);
INSERT INTO sys_id_seq (id_name, value) VALUES ('run_no', 0);

CREATE TABLE m_param (
    key   TEXT PRIMARY KEY,
    value TEXT
);
