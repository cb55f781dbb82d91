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

-- The gynaecology notes of a consultation: text fields, SUI 'A'/'P', the rest 'Y'/'N'.
CREATE TABLE IF NOT EXISTS anc_gynaecology (
    opn_key bigint PRIMARY KEY REFERENCES op_consultation,
    anc_gynbreast text, anc_gynperabdomen text, anc_gynsui varchar(1), anc_gynvulva text,
    anc_gynvagina text, anc_gynspeculaum text, anc_gynviginalexam text, anc_gynforcines text,
    anc_gyndiagnosis text, anc_gynspcomments text, anc_gynadvice text, anc_gynfollowup text,
    anc_gynwellbuilt varchar(1), anc_gynunderweight varchar(1), anc_gynoverweight varchar(1),
    anc_gynobese varchar(1), anc_gynmorbidobese varchar(1), anc_gyndiabeticdiet varchar(1),
    anc_gynironrich varchar(1), anc_gynhighprotein varchar(1), anc_gynrenaldiet varchar(1),
    anc_gynhighsodium varchar(1), anc_gynlowfat varchar(1), anc_gynlowpurine varchar(1),
    anc_gynpcodiet varchar(1)
);

-- Two doctors of one gynaecology department, for the README's example.
INSERT INTO doctors (do_code, dp_code, ho_code) VALUES ('DR01', 'GYN', 'HO1'), ('DR02', 'GYN', 'HO1')
    ON CONFLICT (do_code) DO NOTHING;
