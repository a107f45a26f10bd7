-- The web application's database (PostgreSQL, database lanwriter): FTP server entries, and the audit
-- and transaction entries that the pages log. hosts/postgres.sh loads it; loading it again changes nothing.
CREATE TABLE IF NOT EXISTS ftp_server (
    ftp_server_id     bigserial PRIMARY KEY,
    server_name       text NOT NULL,
    user_name         text NOT NULL,
    server_password   text NOT NULL,
    display_name      text NOT NULL,
    default_directory text NOT NULL,
    server_type       text NOT NULL,
    connection_mode   integer NOT NULL,
    description       text NOT NULL,
    owner_security_id text NOT NULL
);

CREATE TABLE IF NOT EXISTS audit_log (
    audit_log_id     bigserial PRIMARY KEY,
    logged_at        timestamp NOT NULL DEFAULT now(),
    application_type text NOT NULL,
    login_id         text NOT NULL,
    root_key         text NOT NULL,
    event_type       text NOT NULL,
    event_category   text NOT NULL,
    event_status     text NOT NULL,
    event_severity   text NOT NULL,
    description      text NOT NULL,
    component_name   text NOT NULL,
    component        text NOT NULL,
    root_id          text NOT NULL,
    parameters       text NOT NULL
);

CREATE TABLE IF NOT EXISTS transaction_log (
    transaction_log_id bigserial PRIMARY KEY,
    logged_at          timestamp NOT NULL DEFAULT now(),
    application_type   text NOT NULL,
    login_id           text NOT NULL,
    root_key           text NOT NULL
);
