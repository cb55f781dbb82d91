-- The tables that the gynaecology page reads and writes (PostgreSQL). Safe to load again.
CREATE TABLE IF NOT EXISTS doctors (
    do_code   varchar(20) PRIMARY KEY,
    dp_code   varchar(20) NOT NULL,   -- department
    ho_code   varchar(20) NOT NULL    -- hospital
);

CREATE TABLE IF NOT EXISTS op_consultation (
    opn_key    bigserial PRIMARY KEY,
    visit_no   varchar(20) NOT NULL,
    pt_no      varchar(20) NOT NULL,
    do_code    varchar(20) NOT NULL REFERENCES doctors,
    visit_date date NOT NULL,
    user_code  varchar(20)
);

-- The gynaecology notes of a consultation: the text fields, SUI 'A' or 'P', the rest 'Y' or 'N'.
CREATE TABLE IF NOT EXISTS anc_gynaecology (
    opn_key bigint PRIMARY KEY REFERENCES op_consultation,
    anc_gynbreast text, anc_gynperabdomen text, anc_gynsui text, anc_gynvulva text,
    anc_gynvagina text, anc_gynspeculaum text, anc_gynviginalexam text, anc_gynforcines text,
    anc_gyndiagnosis text, anc_gynspcomments text, anc_gynadvice text, anc_gynfollowup text,
    anc_gynwellbuilt text, anc_gynunderweight text, anc_gynoverweight text,
    anc_gynobese text, anc_gynmorbidobese text, anc_gyndiabeticdiet text,
    anc_gynironrich text, anc_gynhighprotein text, anc_gynrenaldiet text,
    anc_gynhighsodium text, anc_gynlowfat text, anc_gynlowpurine text,
    anc_gynpcodiet text
);

-- Two doctors of one gynaecology department, for the README's example.
INSERT INTO doctors (do_code, dp_code, ho_code) VALUES ('DR01', 'GYN', 'HO1'), ('DR02', 'GYN', 'HO1')
    ON CONFLICT (do_code) DO NOTHING;
