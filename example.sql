-- Example data: one discharged, fully paid in-patient bill with lines in every grid of the
-- credit note screen, and the few masters it needs. Load after src/App_Data/schema.sql:
--   psql -v ON_ERROR_STOP=1 -d <db> -f src/App_Data/schema.sql -f example.sql
-- Bill 000101 of 15/01/2024, patient 000501 RAVI SHANKAR, cash, total 39790.00, all collected.
-- Sign in as user U1 of hospital H1 (U1 has an open cash shift and a discount authority).

insert into customer     values ('C1', 'General (Cash)');
insert into insurance    values ('I1', 'Star Health Insurance');
insert into doctor       values ('D1', 'Arun Kumar'), ('D2', 'Meera Nair');
insert into salutation   values ('SA1', 'Mr.');
insert into visittype    values ('V1', 'Routine Visit');
insert into proccategory values
    ('ROOM', 'Room Rent'), ('NUR', 'Nursing Procedures'), ('LAB', 'Laboratory'),
    ('SURG', 'Surgeon Fees'), ('ANAE', 'Anaesthetist Fees'), ('OTP', 'Operation Theatre');
insert into procedure (pd_code, pdc_desc, pc_code, pdc_hour) values
    ('P1', 'Dressing', 'NUR', 'N'),
    ('P2', 'Oxygen', 'NUR', 'Y'),
    ('P3', 'Complete Blood Count', 'LAB', 'N'),
    ('P4', 'Serum Creatinine', 'LAB', 'N'),
    ('P5', 'Appendectomy', 'OTP', 'N'),
    ('P6', 'Theatre Charges', 'OTP', 'Y');
insert into item (it_code, itc_desc, itc_breakable, itn_breakqty) values
    ('IT1', 'Paracetamol 500 mg (strip of 10)', 'Y', 10),
    ('IT2', 'IV Infusion Set', 'N', 1);
insert into swipemachine values ('SW1', 'Counter 1 card machine', 'BK1', 'CARD', 'Y');
insert into discauthority values ('DA1', 'Medical Superintendent', 'U1');
insert into usershift (us_code, mh_code, ush_open, ush_close) values ('U1', 'H1', '2024-01-01 08:00', null);

insert into ipadmiss (ip_no, mh_code, pt_no, ptc_ptname, ptc_sex, ptc_age, sa_code, do_code, ipd_date, ipd_disc)
values ('IP240001', 'H1', '000501', 'RAVI SHANKAR', 'M', '45 Y', 'SA1', 'D1', '2024-01-12 09:30', '2024-01-15 11:00');

insert into disbillmast (dmc_slno, mh_code, dm_no, dmd_date, ip_no, pt_no, cu_code, ins_slno, dmc_cacr,
                         dmn_ptpayable, dmn_ptcollected)
values ('1', 'H1', '000101', '2024-01-15', 'IP240001', '000501', 'C1', null, 'C', 39790.00, 39790.00);

-- room rent: 2850.00 + 600.00
insert into roomrent (rm_slno, dmc_slno, pc_code, rt_code, rmc_occupby, rdn_days, rdn_amount, rdn_disper, rdn_disamt) values
    ('RM1', '1', 'ROOM', 'GW', 'P', 3, 1000.00, 5, 150.00),
    ('RM2', '1', 'ROOM', 'GW', 'B', 3, 200.00, 0, 0.00);
-- services: 500.00 + 450.00
insert into servicebill (sv_slno, dmc_slno, pd_code, svn_qty, svn_rate, svn_disper, svn_disamt) values
    ('SV1', '1', 'P1', 2, 250.00, 0, 0.00),
    ('SV2', '1', 'P2', 5, 100.00, 10, 50.00);
-- doctor visits: 500.00 + 450.00
insert into visitbill (vs_slno, dmc_slno, do_code, vs_code, vsn_rate, vsn_disper, vsn_disamt) values
    ('VS1', '1', 'D1', 'V1', 500.00, 0, 0.00),
    ('VS2', '1', 'D1', 'V1', 500.00, 10, 50.00);
-- pharmacy: 140.00 + 300.00
insert into pharmbill (itc_slno, bmc_slno, dmc_slno, itc_docno, itc_doctype, it_code, bdn_qty, rate) values
    ('PL1', 'PB1', '1', 'ISS0001', 'IPI', 'IT1', 4, 35.00),
    ('PL2', 'PB1', '1', 'ISS0001', 'IPI', 'IT2', 2, 150.00);
-- general (laboratory) bill: 800.00 + 300.00
insert into billmast values ('GB1', '1', 'LB0001', '2024-01-13');
insert into billdetl (bmc_slno, bmc_cnt, pd_code, pdn_qty, pdn_rate) values
    ('GB1', '1', 'P3', 2, 400.00),
    ('GB1', '2', 'P4', 1, 300.00);
-- surgery: fees 15000.00 + 4500.00 (top), procedures 8000.00 + 5400.00 (bottom)
insert into surgerymast values ('SR1', '1', 'S01', 'Appendectomy (open)');
insert into surgeryfee (sr_slno, sr_fee, do_code, pc_code, srn_amount, srn_discount) values
    ('SR1', 'SUR', 'D1', 'SURG', 15000.00, 0.00),
    ('SR1', 'ANS', 'D2', 'ANAE', 5000.00, 500.00);
insert into surgeryproc (sr_slno, pd_code, srn_qty, srn_rate, srn_discount) values
    ('SR1', 'P5', 1, 8000.00, 0.00),
    ('SR1', 'P6', 2, 3000.00, 600.00);
