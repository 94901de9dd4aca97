CREATE TABLE users (
    us_code integer PRIMARY KEY,
    usc_name varchar(100) NOT NULL,
    ho_code varchar(20) NOT NULL
);

CREATE TABLE blood_stock (
    bs_code serial PRIMARY KEY,
    bs_stocked_date date NOT NULL,
    ho_code varchar(20) NOT NULL
);

CREATE TABLE monthly_input (
    cmn_code serial PRIMARY KEY,
    cmn_month integer NOT NULL,
    cmn_year integer NOT NULL,
    cmd_date timestamp NOT NULL,
    us_code integer NOT NULL REFERENCES users,
    ho_code varchar(20) NOT NULL
);
