-- Stand-in schema of the nursing billing program's Access file (data.hkn) as an SQLite file: only the
-- tables and columns Houkan2Bank names. Dates are kept as 'yyyy-MM-dd HH:mm:ss' texts.
CREATE TABLE m_insd (pat_id INTEGER, pat_cd TEXT, pat_nm TEXT, pat_knm TEXT, pat_sex TEXT, pat_birthday DATETIME, pat_zip_code TEXT, pat_address TEXT, pat_tel TEXT, hidden_pat TEXT);
CREATE TABLE npb_sum (pat_id INTEGER, ym DATETIME, pat_share NUMERIC, pub1_share NUMERIC, pub2_share NUMERIC, pub3_share NUMERIC, ins_d_share NUMERIC, plan_pts NUMERIC, wi_lm_pts NUMERIC, ins_unit_price NUMERIC);
CREATE TABLE t_med_bill_header (pat_id INTEGER, ym DATETIME, kingakukei NUMERIC);
CREATE TABLE t_bill_cover_all (pat_id INTEGER, ym DATETIME, line_no INTEGER, amount NUMERIC);
CREATE TABLE t_bill_for_pat (pat_id INTEGER, ym DATETIME, pvd_no TEXT, line_no INTEGER, item_name TEXT, amount NUMERIC);
CREATE TABLE m_pvd (pvd_no TEXT, pvd_self_flg TEXT);
