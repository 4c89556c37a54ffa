-- Heads of account (general-ledger controls) read by the Head of Accounts window, with a few
-- sample rows: parents with ctrldetl 0, detail accounts under them, one inactive, one cancelled.
drop table if exists glctrls;
create table glctrls (
  ctrlcode varchar(20) not null primary key,
  ctrldesc varchar(100),
  acctgroup varchar(20),
  accttype varchar(20),
  parentcode varchar(20),
  ctrldetl int not null default 0,
  inactive int default 0,
  iscancel int default 0
);
insert into glctrls (ctrlcode, ctrldesc, acctgroup, accttype, parentcode, ctrldetl, inactive, iscancel) values
  ('10', 'Assets', 'ASSETS', 'BS', null, 0, 0, 0),
  ('1001', 'Cash in Hand', 'ASSETS', 'BS', '10', 1, 0, 0),
  ('1002', 'Bank Accounts', 'ASSETS', 'BS', '10', 0, 0, 0),
  ('100201', 'Bank 50%_Reserve\\A', 'ASSETS', 'BS', '1002', 1, 0, 0),
  ('10020101', 'Old Bank Account', 'ASSETS', 'BS', '1002', 1, 1, 0),
  ('20', 'Liabilities', 'LIABILITIES', 'BS', null, 0, 0, 0),
  ('2001', 'O''Neil Traders', 'LIABILITIES', 'BS', '20', 1, 0, 0),
  ('2002', 'Cancelled Creditor', 'LIABILITIES', 'BS', '20', 1, 0, 1),
  ('30', 'Sundry Income', 'INCOME', 'PL', null, 1, null, null);
