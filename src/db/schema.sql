-- VeldeRix schema, in SQL Server's dialect: the tables and views that the program's SQL uses.
-- Ids are computed by the program itself (no IDENTITY). Text columns compare without case.

-- documents and transactions
create table dm (dm_id int primary key, usr_id int, dm_type int, dm_status int, dm_date date);
create table dm_update_log (dm_id int, uid int, action int, log_time datetime);
create table t_master (t_id int primary key, t_type int, t_date date, t_status int, description nvarchar(500), u_id int, cmt_id varchar(10) default 'C1');
create table t_master_update_log (t_id int, uid int, action int, log_time datetime);
create table trans_edit_ref (old_tid int, new_tid int);
create table t_details (id int, t_id int, a_code int, sub_code varchar(20), sub_id int default 0, debit int, amount numeric(18,2), sl int);
create table trans_details (id int, t_id int, dr_code int, dr_sub_code varchar(20), cr_code int, cr_sub_code varchar(20), sub_id int default 0, amount numeric(18,2), sl int);
create table payment_trans (t_id int, vr_no int, vr_yr varchar(10), payee nvarchar(200), pay_mode int, pay_ref varchar(50));
create table receipts (t_id int, category varchar(2), receipt_no int, payee nvarchar(200), pay_mod int, pay_ref varchar(50), encashed_id int default 0);
create table invoice_master (t_id int, suppl_id varchar(20), invoice_no varchar(50), invoice_dt date);
create table invoice_details (t_id int, sl_no int, item nvarchar(200), amount numeric(18,2));
create table cheque_issue (t_id int, bank_id varchar(20), cheque_no bigint);
create table cheque_issued (t_id int, bank_id varchar(20), cheque_no bigint, payee_name nvarchar(200));
create table voucher_details (t_id int, payee nvarchar(200));
create table cheque_collections (t_id int, cheque_no bigint, remitted_id int default 0);
create table cheques_cancelled (t_id int, issued_id int, reason nvarchar(200), re_issued_id int default 0);
create table repayment_trans (t_id int, bill_id int, amount numeric(18,2), sl int);
create table round_off_trans (t_id int, payment_id int, acc_code int, amt numeric(18,2));
create table altered_rpts (dm_id int, reason nvarchar(500));
create table closing_balances (t_id int, acc_code int, sub_code varchar(20), amount numeric(18,2), closing_date date);
create table year_end_adjustments (cl_id int, acc_code int, sub_code varchar(20), sub_id int, ob_id int, amount numeric(18,2));
create table p_and_l_account (yr date, debit_id int, credit_id int);
create table system_dat (acc_start_month date, acc_closed_upto date);

-- chart of accounts
create table coa (parent_code int, main_code int, main_name nvarchar(150), acc_code int primary key, acc_name nvarchar(150), status int default 1, is_subacc int default 0, sl int default 0, cmt_id varchar(10) default 'C1');
create table main_coa (parent_code int, main_code int, main_name nvarchar(150), display_status int default 1);
create table coa_main (parent_code int, main_code int, main_name nvarchar(150));
create table sub_acc (id int, sub_acc_name nvarchar(150), unit varchar(20));
create table assets (id int, main_code int, asset_name nvarchar(150), unit varchar(20));
create table work_type (id int, work_type nvarchar(100));

-- entities, members, users, masters
create table entities (dm_id int, ent_id varchar(20), ent_name nvarchar(150), mob varchar(20), dob date);
create table entity_ent_type (dm_id int, ent_id varchar(20), ent_type int);
create table entity_types (entity_types_id int, entity_type nvarchar(50));
create table desig (desig_id int, designation nvarchar(100));
create table offices (dm_id int, office_id int, office_name nvarchar(150));
create table employees (dm_id int, memb_code int, emp_id varchar(20), emp_code int, desig_id int, office_id int, resl_no varchar(50));
create table usertable (dm_id int, user_id int, entities_id varchar(20), user_name nvarchar(100), password nvarchar(100), is_live int default 1);
create table states (dist_id int, dist_name nvarchar(100), state_name nvarchar(100));
create table memb_profile (dm_id int, memb_id varchar(20), memb_no int, emp_code int, memb_father nvarchar(150),
  res_add1 nvarchar(200), res_add2 nvarchar(200), res_add3 nvarchar(200), res_pin int, res_distid int, amsom nvarchar(100), desom nvarchar(100),
  per_add1 nvarchar(200), per_add2 nvarchar(200), per_add3 nvarchar(200), per_pin int, per_distid int, phn_no varchar(20),
  office_name nvarchar(150), designation nvarchar(150), month_income numeric(18,2), old_memb_no int, can_reason nvarchar(200),
  approv_id int default 0, cancel_id int default 0, status int default 0);
create table memb_nominee (dm_id int, memb_id varchar(20), nom_name nvarchar(150), nom_relation nvarchar(50), nom_father nvarchar(150));
create table memb_property (dm_id int, memb_id varchar(20), property_name nvarchar(150), area varchar(50), pro_amsom nvarchar(100), pro_desom nvarchar(100), survey_no varchar(50), resurvey_no varchar(50), approx_value numeric(18,2));
create table other_society_share (dm_id int, is_othr_society varchar(10), memb_id varchar(20), name_of_society nvarchar(150), no_of_othr_shares int);
create table memb_share_link (memb_dmid int, share_tid int);
create table shares_applied (t_id int, member_id varchar(20), shares int, share_value numeric(18,2), application_fee numeric(18,2), approve_id int default 0);
create table memb_share (t_id int, memb_id varchar(20), no_of_shares int, share_value numeric(18,2), approval_resl varchar(50), appli_fee numeric(18,2), cancel_resl varchar(50));
create table memb_cancell (dm_id int, memb_id varchar(20), rbs_int_tid int, approv_resl varchar(50), approve_id int default 0);
create table member_activation (dm_id int, ent_id varchar(20), status int);
create table member_office (dm_id int, id int, office_id int, ent_id varchar(20));
create table bank (dm_id int, bnk_id varchar(20), bnk_name nvarchar(150), micr varchar(20), acc_no varchar(50), ifsc varchar(20), bnk_branch nvarchar(150));
create table banks (dm_id int, bank_id varchar(20), acc_no varchar(50), ifsc varchar(20), micr varchar(20));
create table test (id varchar(10), name varchar(50));
create table statutary_payee (dm_id int, ent_id varchar(20), office_name nvarchar(150));
create table statutary_payments (t_id int, bill_id int, amount numeric(18,2));
create table suppliers (dm_id int, supplier_id varchar(20), suppl_email varchar(100), address nvarchar(300), gst_no varchar(30), pan_no varchar(30));
create table units (unit_id int, unit nvarchar(30));
create table top_menu (top_id int, top_menu nvarchar(50));
create table main_menu (main_id int, main_menu nvarchar(50), top_id int);
-- form_name is the screen a row opens; t_type the mode it opens it in
create table sub_menu1 (submenu_id int, main_id int, sub_menu nvarchar(80), form_name varchar(50), t_type int default 0);
create table user_menu (dm_id int, desig_id int, menu_id int);

-- loans
create table loan_setup (dm_id int, type_id int, eff_date date, loan_type nvarchar(100), recov_mode nvarchar(50), max_no_install int,
  rate_intrest_annum numeric(8,2), penalty_intrst numeric(8,2), emi_due_date int, acc_code int, share_ratio numeric(8,2), loan_code varchar(20));
create table cal_month (id int, month nvarchar(20));
create table loan_application (dm_id int, ent_id varchar(20), emp_code int, memb_no int, loan_type_id int, loan_no int, loan_id int, apply_dt date,
  loan_amount numeric(18,2), loan_emi numeric(18,2), insurance numeric(18,2) default 0, acc_code int, loan_interest numeric(8,2), loan_desc nvarchar(300),
  resolution_no varchar(50), loan_period int, approv_id int default 0, paid_id int default 0, action varchar(30) default '', status varchar(30));
create table loan_salary_details (dm_id int, loan_id int, sl_no int, month int, salary numeric(18,2));
create table loan_guarantor (dm_id int, loan_id int, sl_no int, gurantor nvarchar(150), guar_memb_no int);
create table loan_payment (t_id int, loan_id int, emp_code int, pay_dt date, principal numeric(18,2), interest numeric(8,2), loan_emi numeric(18,2), is_live int default 1, loan_acc int, interest_upto date);
create table loan_repayment_schedule (t_id int, loan_dmid int, approve_id int, loan_id int, ent_id varchar(20), due_date date,
  principal numeric(18,2), interest numeric(18,2), paid_amount numeric(18,2) default 0, bill_id int default 0, paid_id int default 0);
create table loan_repayment_schedule_cancelled (t_id int, loan_dmid int, approve_id int, loan_id int, ent_id varchar(20), due_date date,
  principal numeric(18,2), interest numeric(18,2), paid_amount numeric(18,2), bill_id int, paid_id int, cancelled_id int);
create table loan_repayments (t_id int, ent_id varchar(20), loan_id int, upto_dt date, principal numeric(18,2), interest numeric(18,2), emp_code int);
create table loan_interest (t_id int, loan_id int, interest_upto date, amount numeric(18,2), paid_id int default 0);
create table member_dues (id int, t_id int, bill_id int, loan_id int, loan_no varchar(30), due_date date, acc_code int, ent_id varchar(20), emp_code int, amount numeric(18,2), dr int);
create table salary_recovery (t_id int, bill_id int, ent_id varchar(20), acc_code int, amount numeric(18,2), due_date date, month_id int, year_id int, paid_id int default 0);

-- deposits
create table bank_fd (t_id int, bank_id varchar(20), ac_no varchar(50), amt numeric(18,2), months int, maturity date, encashed_id int default 0, renewal_id int default 0, interest_id int default 0, interest numeric(8,2), fd_id int);
create table bank_fd_int_receivables (t_id int, fd_t_id int, int_upto date, interest numeric(18,2), int_adjusted_id int default 0);
create table fd_receives (t_id int, ent_id varchar(20), dep_id int, fd_acc_no int, acc_no int, amount numeric(18,2), interest numeric(6,2), tenure int,
  encash_id int default 0, maturity_date date, start_date date, interest_adjusted_id int default 0, interest_transfer_id int default 0, renewed_id int default 0);
create table fd_interest (t_id int, dep_id int, paid_upto date, ent_id varchar(20), amount numeric(18,2), adjusted_id int default 0);
create table fd_int_master (dm_id int, int_id int, min_days int, max_days int, int_rate numeric(6,2), senior_int_rate numeric(6,2), effect_date date);
create table rd_receives (t_id int, ent_id varchar(20), dep_id int, rd_acc_no int, amount numeric(18,2), interest numeric(6,2), tenure int,
  encash_id int default 0, start_date date, due_date date, interest_adjusted_id int default 0);
create table rd_interest (t_id int, dep_id int, ent_id varchar(20), paid_upto date, amount numeric(18,2), month_count int, adjusted_id int default 0);
create table rbs (t_id int, ent_id varchar(20), amount numeric(18,2));
create table rbs_members (dm_id int, ent_id varchar(20), memb_no int, start_date date, remove_id int default 0);
create table rbs_interest (t_id int, ent_id varchar(20), interest_upto date, interest_amt numeric(18,2), refund_approve_id int default 0, transfered_id int default 0);

-- group deposits (chit)
create table chitt_setup (dm_id int, chit_id int, chit_code varchar(20), chit_name nvarchar(100), total_amnt numeric(18,2), monthly_amnt numeric(18,2),
  no_of_members int, period varchar(20), acc_code int, admin_charge numeric(18,2), lot_deductn numeric(18,2));
create table chit_members (dm_id int, chit_id int, memb_id varchar(20), chit_memb_no int, approve_id int default 0, encashed_id int default 0, lot_id int default 0, chit_memb_id int);
create table chit_draw_members (dm_id int, chit_id int, ent_id varchar(20), chit_member_no int, status int default 0);
create table lot_draw_deatils (dm_id int, lot_id int, chit_id int, ent_id varchar(20), prize_mny numeric(18,2), admin_charge numeric(18,2), deduct_amnt numeric(18,2),
  lot_mnth int, lot_yr int, chit_member_no int, chit_memb_id int, approv_id int default 0, paid_id int default 0);
create table chit_installment_due (bill_id int, approval_id int, chit_id int, installment int, chit_memb_id int, memb_id varchar(20), amount numeric(18,2), dividend numeric(18,2));
create table dividend_distribute (t_id int, memb_id varchar(20), divid_amnt numeric(18,2), divid_mnth int, divid_yr int, chit_id int);
create table dividend (t_id int, memb_id varchar(20), yr varchar(10), no_months int, amt numeric(18,2), paid_id int default 0);
create table div_ob (m_no int, div numeric(18,2));

-- stock and sales
create table stock_group (dm_id int, group_id int, group_name nvarchar(100));
create table stock_items (dm_id int, item_id int, group_id int, item_name nvarchar(150), max_qty varchar(20), min_qty varchar(20), reorder_qty varchar(20), item_unit varchar(20), sale_profit numeric(8,2));
create table stock_trans_master (t_id int, stock_id int, batch_no varchar(50), item_id int, exp_dt date, mrp numeric(18,2), rate numeric(18,2), stock_in numeric(18,3) default 0, stock_out numeric(18,3) default 0);
create table stock_trans_details (t_id int, stock_id int, item_id int, t_type int, qty numeric(18,3));
create table sales_details (emp_code int, customer nvarchar(150), item_id int, stock_id int, sale_dt date, rate numeric(18,2), qty numeric(18,3), amount numeric(18,2), bill_id int, ent_id varchar(20), sl int);
create table consol_sales (sale_id int, t_id int, ent_id varchar(20), amount numeric(18,2));

-- views
create view vw_t_master as select * from t_master where t_status = 11;
create view vw_dm as select * from dm where dm_status = 11;
create view vw_trans as select td.id, td.t_id, td.dr_code, td.dr_sub_code, td.cr_code, td.cr_sub_code, td.sub_id, td.amount, td.sl, tm.t_date, tm.t_type, tm.description
  from trans_details td inner join t_master tm on tm.t_id = td.t_id where tm.t_status = 11;
create view vw_entities as select e.ent_id, e.ent_name, e.mob, e.dob from entities e inner join dm on dm.dm_id = e.dm_id where dm.dm_status = 11;
create view vw_members as select mp.*, e.ent_name as memb_name, mp.memb_id as ent_id, mo.office_id, o.office_name as m_office_name
  from memb_profile mp inner join dm on dm.dm_id = mp.dm_id inner join vw_entities e on e.ent_id = mp.memb_id
  left join (select mf.ent_id, mf.office_id from member_office mf inner join dm d on d.dm_id = mf.dm_id where d.dm_status = 11) mo on mo.ent_id = mp.memb_id
  left join (select of1.office_id, of1.office_name from offices of1 inner join dm d2 on d2.dm_id = of1.dm_id where d2.dm_status = 11) o on o.office_id = mo.office_id
  where dm.dm_status = 11;
create view vw_active_members as select memb_id, memb_no, emp_code, memb_name as member_name, dm_id from vw_members where approv_id > 0 and coalesce(cancel_id, 0) = 0;
create view vw_member_shares as select memb_id, sum(no_of_shares) as no_of_shares, sum(share_value) as share_value from memb_share where t_id in (select t_id from vw_t_master) group by memb_id;
