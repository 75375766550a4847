-- Database of the in-patient credit note screen (PostgreSQL 15).
-- Load into an empty database:  psql -v ON_ERROR_STOP=1 -d <db> -f schema.sql
-- Holds the tables the business layer (src/CAS) reads and writes, and only the settings rows of
-- one hospital (H1) that the screen cannot open without. Patients, bills and masters are data.

-- ---------------------------------------------------------------- settings
create table hospital (
    mh_code           text primary key,
    mhc_decimal       integer not null,   -- decimals shown in amounts (2 or 3)
    mhc_gst           text not null,      -- Y or V: GST applies and tax columns are shown; N: no GST
    mhc_taxonnet      text not null,      -- Y: tax is worked out on the net amount, N: on the gross
    mhc_usercashshift text not null       -- Y: saving a credit note needs an open cash shift
);

create table proccategory (
    pc_code text primary key,
    pc_desc text not null
);

create table paramsettings (
    mh_code         text primary key references hospital,
    ou_code         text not null,                               -- operating unit of every saved line
    ipc_vscode      text not null references proccategory,       -- category of doctor visits
    ipc_phcode      text not null references proccategory,       -- category of pharmacy issues
    ipc_blockposted text not null                                -- Y: no cancel on or before the last FA posting
);

create table syssettings (                 -- one row
    fy_startmonth integer not null,        -- first month of the financial year
    ptno_width    integer not null         -- patient numbers are stored left-padded with zeros to this width
);

create table numberseries (
    mh_code   text not null references hospital,
    ns_type   text not null,               -- RINO: credit note number (one series per C/R/M), RICSLNO: note serial
    ns_cacr   text not null,               -- C, R or M for RINO; '' for RICSLNO
    ns_prefix text not null,
    ns_next   bigint not null,
    primary key (mh_code, ns_type, ns_cacr)
);

-- ---------------------------------------------------------------- masters
create table customer     (cu_code text primary key, cuc_name text not null);
create table insurance    (in_code text primary key, inc_desc text not null);
create table doctor       (do_code text primary key, doc_name text not null);
create table salutation   (sa_code text primary key, sac_alias text not null);
create table visittype    (vs_code text primary key, vsc_desc text not null);

create table procedure (
    pd_code  text primary key,
    pdc_desc text not null,
    pc_code  text not null references proccategory,
    pdc_hour text not null default 'N'     -- Y: charged by the hour
);

create table item (
    it_code       text primary key,
    itc_desc      text not null,
    itc_breakable text not null default 'N',
    itn_breakqty  numeric not null default 1  -- loose units in one pack
);

create table taxmaster (
    tx_code      text primary key,
    txc_desc     text not null,
    txn_per      numeric not null,        -- tax percentage
    txn_splitper numeric not null         -- share of the tax that is CGST, in percent (the rest is SGST)
);

create table swipemachine (
    sw_code     text primary key,
    swc_desc    text not null,
    bk_code     text not null,            -- bank account the machine pays into
    swc_paymode text not null,            -- pay mode the machine serves
    swc_default text not null default 'N' -- Y: default machine for its pay mode
);

create table discauthority (
    da_code  text not null,
    dac_desc text not null,
    us_code  text not null,               -- user who may name this authority
    primary key (da_code, us_code)
);

create table usershift (
    us_code   text not null,
    mh_code   text not null references hospital,
    ush_open  timestamp not null,
    ush_close timestamp                   -- null while the shift is open
);

create table accpost (                    -- postings to financial accounting
    mh_code  text not null references hospital,
    poc_flag text not null,               -- IPP: in-patient postings
    pod_date date not null                -- postings are done up to this date
);

create table transblock (                 -- a bill being worked on in one web session
    trc_pkslno       text not null,
    trc_websessionid text not null,
    trn_screen       text not null,
    trc_eduscode     text not null,
    trc_machine      text,
    trc_osuser       text,
    trn_orasid       text,
    trn_oraserial    text,
    trd_date         timestamp not null default now(),
    primary key (trc_pkslno, trc_websessionid, trn_screen)
);

-- ---------------------------------------------------------------- admission and discharge bill
create table ipadmiss (
    ip_no      text primary key,
    mh_code    text not null references hospital,
    pt_no      text not null,
    ptc_ptname text not null,
    ptc_sex    text,                      -- M or F
    ptc_age    text,
    sa_code    text references salutation,
    do_code    text references doctor,
    ipd_date   timestamp not null,        -- admitted
    ipd_disc   timestamp                  -- discharged
);

create table patinsurance (
    ins_slno        text primary key,
    ip_no           text not null references ipadmiss,
    in_code         text references insurance,
    cu_code         text references customer,   -- who pays
    pic_scheme      text,
    pic_policyname  text,
    pic_policyno    text,
    ip_coperbasedon text,                 -- D: co-pay is taken before the discount
    pin_copayper    numeric not null default 0
);

create table disbillmast (
    dmc_slno             text primary key,
    mh_code              text not null references hospital,
    dm_no                text not null,
    dmd_date             date not null,
    ip_no                text not null references ipadmiss,
    pt_no                text not null,
    cu_code              text references customer,
    ins_slno             text references patinsurance,
    dmc_cacr             text not null,   -- C cash, R credit, M complimentary
    dmc_copayded_split   text not null default 'N',
    dmc_copayded_insslno text references patinsurance,
    dmn_ptpayable        numeric not null,  -- patient's share of the bill
    dmn_ptcollected      numeric not null   -- collected from the patient so far
);
create index disbillmast_no on disbillmast (dm_no, dmd_date);

-- bill lines, one table per grid; rpc_scheme Y = covered by the insurance scheme
create table roomrent (
    rm_slno     text primary key,
    dmc_slno    text not null references disbillmast,
    pc_code     text not null references proccategory,
    rt_code     text not null,
    rmc_occupby text not null,            -- P patient, B bystander
    rdn_days    numeric not null,
    rdn_amount  numeric not null,
    rdn_disper  numeric not null default 0,
    rdn_disamt  numeric not null default 0,
    rpc_scheme  text not null default 'N',
    tx_code     text references taxmaster
);

create table servicebill (
    sv_slno     text primary key,
    dmc_slno    text not null references disbillmast,
    pd_code     text not null references procedure,
    svn_qty     numeric not null,
    svn_rate    numeric not null,
    svn_disper  numeric not null default 0,
    svn_disamt  numeric not null default 0,
    rpc_scheme  text not null default 'N',
    tx_code     text references taxmaster
);

create table visitbill (
    vs_slno     text primary key,
    dmc_slno    text not null references disbillmast,
    do_code     text not null references doctor,
    vs_code     text not null references visittype,
    vsn_rate    numeric not null,
    vsn_disper  numeric not null default 0,
    vsn_disamt  numeric not null default 0,
    rpc_scheme  text not null default 'N',
    tx_code     text references taxmaster
);

create table pharmbill (
    itc_slno    text primary key,         -- issue line
    bmc_slno    text not null,            -- pharmacy bill
    dmc_slno    text not null references disbillmast,
    itc_docno   text not null,
    itc_doctype text not null,
    it_code     text not null references item,
    bdn_qty     numeric not null,
    bdn_loose   numeric not null default 0,
    bdn_retqty  numeric,                  -- returned to the pharmacy
    bdn_retlos  numeric,
    rate        numeric not null,
    bmn_disper  numeric not null default 0,
    bmn_disamt  numeric not null default 0,
    rpc_scheme  text not null default 'N',
    tx_code     text references taxmaster
);

create table billmast (                   -- general (department) bills
    bmc_slno text primary key,
    dmc_slno text not null references disbillmast,
    bm_no    text not null,
    bmd_date date not null
);

create table billdetl (
    bmc_slno      text not null references billmast,
    bmc_cnt       text not null,
    pd_code       text not null references procedure,
    pdn_qty       numeric not null,
    pdn_rate      numeric not null,
    bmn_disper    numeric not null default 0,
    bmn_disamt    numeric not null default 0,
    bmn_deductper numeric not null default 0,
    rpc_scheme    text not null default 'N',
    tx_code       text references taxmaster,
    primary key (bmc_slno, bmc_cnt)
);

create table surgerymast (
    sr_slno  text primary key,
    dmc_slno text not null references disbillmast,
    sr_code  text not null,
    src_desc text not null
);

create table surgeryfee (                 -- doctors' fees of a surgery (top grid)
    sr_slno      text not null references surgerymast,
    sr_fee       text not null check (sr_fee <> 'OT'),  -- fee type; OT marks procedure lines
    do_code      text not null references doctor,
    pc_code      text not null references proccategory,
    srn_amount   numeric not null,
    srn_discount numeric not null default 0,
    rpc_scheme   text not null default 'N',
    tx_code      text references taxmaster,
    primary key (sr_slno, sr_fee, do_code)
);

create table surgeryproc (                -- procedures of a surgery (bottom grid)
    sr_slno      text not null references surgerymast,
    pd_code      text not null references procedure,
    srn_qty      numeric not null,
    srn_rate     numeric not null,
    srn_discount numeric not null default 0,
    rpc_scheme   text not null default 'N',
    tx_code      text references taxmaster,
    primary key (sr_slno, pd_code)
);

-- ---------------------------------------------------------------- credit notes
create table iprefundmast (
    ric_slno            text primary key,
    ri_no               text not null unique,
    rid_date            date not null,        -- a date: the search compares it with to_date(...)
    dmc_slno            text not null references disbillmast,
    cn_code             text,
    ip_no               text,
    mh_code             text not null,
    pt_no               text,
    ric_accno           text,
    ric_bankname        text,
    ric_cacr            text,
    ric_cancel          text not null default 'N',   -- C: cancelled
    ric_cardname        text,
    ric_cardno          text,
    ric_ccauthcode      text,
    ric_chqno           text,
    ric_finyear         text,
    ric_remarks         text,
    sw_code             text,
    bkc_code            text,
    tottax numeric, tottaxch numeric, tottaxcr numeric,
    cgst numeric, cgstch numeric, cgstcr numeric,
    sgst numeric, sgstch numeric, sgstcr numeric,
    rid_chqdate         date,
    rid_expdate         date,
    rin_bill numeric, rin_billdis numeric, rin_card numeric, rin_cash numeric, rin_cheque numeric,
    rin_credit numeric, rin_discount numeric, rin_gross numeric, rin_netamt numeric,
    rin_noninsured numeric, rin_nursing numeric, rin_nursingdis numeric, rin_pharmacy numeric,
    rin_pharmacydis numeric, rin_ptpayable numeric, rin_room numeric, rin_roomdis numeric,
    rin_round numeric, rin_service numeric, rin_servicedis numeric, rin_surgery numeric,
    rin_surgerydis numeric, rin_totcopayment numeric, rin_visit numeric, rin_visitdis numeric,
    cu_code             text,
    us_code             text,
    ric_copayded_split  text,
    ric_copayded_cucode text,
    rin_copayded_credit numeric,
    ric_canceluser      text,
    ric_cancelreason    text,
    rid_canceldate      timestamp
);
create index iprefundmast_date on iprefundmast (rid_date);
create index iprefundmast_bill on iprefundmast (dmc_slno);

create table iprefunddetl (               -- one row per category of a credit note
    ric_slno   text not null references iprefundmast,
    pc_code    text not null,
    mh_code    text,
    ric_cacr   text,
    ric_cancel text,
    rid_date   date,
    rin_bill numeric, rin_billdis numeric, rin_credit numeric, rin_discount numeric, rin_gross numeric,
    rin_netamt numeric, rin_noninsured numeric, rin_nursing numeric, rin_nursingdis numeric,
    rin_pharmacy numeric, rin_pharmacydis numeric, rin_ptpayable numeric, rin_room numeric,
    rin_roomdis numeric, rin_service numeric, rin_servicedis numeric, rin_surgery numeric,
    rin_surgerydis numeric, rin_totcopayment numeric, rin_visit numeric, rin_visitdis numeric,
    rin_tottax numeric, rin_tottaxch numeric, rin_tottaxcr numeric,
    rin_cgst numeric, rin_cgstch numeric, rin_cgstcr numeric,
    rin_sgst numeric, rin_sgstch numeric, rin_sgstcr numeric,
    primary key (ric_slno, pc_code)
);

-- One row per refunded bill line. A line points back at its bill line by ric_type and
-- rin_moduleslno (ROM room rent rm_slno, SVR service sv_slno, IPV visit vs_slno,
-- BIL general bill bmc_slno + bmc_cnt, PHY pharmacy bmc_slno + bmc_cnt = itc_slno,
-- SUG surgery sr_slno + pc_code/sr_fee/do_code for fees, + pd_code with sr_fee OT for procedures).
create table iprefunditem (
    ric_slno         text not null references iprefundmast,
    rin_lineno       integer not null,
    ric_type         text not null,
    rin_moduleslno   text not null,
    cn_code          text,
    dmc_slno         text not null,
    do_code          text,
    ins_slno         text,
    ip_no            text,
    ou_code          text,
    pc_code          text,
    pd_code          text,
    itc_docno        text,
    itc_doctype      text,
    ri_no            text,
    ric_cacr         text,
    ric_cancel       text,
    ric_hour         text,
    ric_scheme       text,
    rid_actualrate   numeric,
    rid_date         date,
    rin_copayment    numeric,
    rin_copaymentper numeric,
    rin_credit       numeric,
    rin_disamt       numeric,
    rin_disper       numeric,
    rin_gross        numeric,
    rin_netamt       numeric,
    rin_ptpayable    numeric,
    rin_qty          numeric,
    rin_rate         numeric,
    rin_sl           text,
    rin_unit         numeric,
    rmc_occupby      text,
    rt_code          text,
    us_code          text,
    mh_code          text,
    sr_code          text,
    bmc_cnt          text,
    vs_code          text,
    sr_fee           text,
    rin_taxcode      text,
    rin_taxper       numeric,
    rin_tottax numeric, rin_tottaxch numeric, rin_tottaxcr numeric,
    rin_cgst numeric, rin_cgstch numeric, rin_cgstcr numeric,
    rin_sgst numeric, rin_sgstch numeric, rin_sgstcr numeric,
    rin_taxsplitper  numeric,
    primary key (ric_slno, rin_lineno)
);
create index iprefunditem_line on iprefunditem (ric_type, rin_moduleslno);
create index iprefunditem_bill on iprefunditem (dmc_slno);

-- ---------------------------------------------------------------- settings rows of hospital H1
insert into hospital (mh_code, mhc_decimal, mhc_gst, mhc_taxonnet, mhc_usercashshift)
values ('H1', 2, 'N', 'Y', 'Y');

insert into proccategory (pc_code, pc_desc) values
    ('VIS', 'Visit Charges'),
    ('PHA', 'Pharmacy');

insert into paramsettings (mh_code, ou_code, ipc_vscode, ipc_phcode, ipc_blockposted)
values ('H1', 'OU1', 'VIS', 'PHA', 'N');

insert into syssettings (fy_startmonth, ptno_width) values (4, 6);

insert into numberseries (mh_code, ns_type, ns_cacr, ns_prefix, ns_next) values
    ('H1', 'RINO', 'C', 'CNC', 1),
    ('H1', 'RINO', 'R', 'CNR', 1),
    ('H1', 'RINO', 'M', 'CNM', 1),
    ('H1', 'RICSLNO', '', '', 1);
