-- SQL Server stand-in: the pubs database's schema for SQLite, standing in for the SQL Server pubs database.
-- Columns declare the SQL Server store types so that Mono.Data.Sqlite reads back the CLR types EF expects.
-- jobs.job_id and sysdiagrams.diagram_id stand in for IDENTITY columns: not rowid aliases (those read back
-- as Int64), but filled from rowid after each insert.
create table publishers (
  pub_id char(4) not null primary key,
  pub_name varchar(40) null,
  city varchar(20) null,
  state char(2) null,
  country varchar(30) null
);
create table pub_info (
  pub_id char(4) not null primary key references publishers(pub_id),
  logo image null,
  pr_info text null
);
create table authors (
  au_id varchar(11) not null primary key,
  au_lname varchar(40) not null,
  au_fname varchar(20) not null,
  phone char(12) not null,
  address varchar(40) null,
  city varchar(20) null,
  state char(2) null,
  zip char(5) null,
  contract bit not null
);
create table titles (
  title_id varchar(6) not null primary key,
  title varchar(80) not null,
  type char(12) not null,
  pub_id char(4) null references publishers(pub_id),
  price money null,
  advance money null,
  royalty int null,
  ytd_sales int null,
  notes varchar(200) null,
  pubdate datetime not null
);
create table titleauthor (
  au_id varchar(11) not null references authors(au_id),
  title_id varchar(6) not null references titles(title_id),
  au_ord tinyint null,
  royaltyper int null,
  primary key (au_id, title_id)
);
create table roysched (
  title_id varchar(6) not null primary key references titles(title_id),
  lorange int null,
  hirange int null,
  royalty int null
);
create table stores (
  stor_id char(4) not null primary key,
  stor_name varchar(40) null,
  stor_address varchar(40) null,
  city varchar(20) null,
  state char(2) null,
  zip char(5) null
);
create table sales (
  stor_id char(4) not null references stores(stor_id),
  ord_num varchar(20) not null,
  ord_date datetime not null,
  qty smallint not null,
  payterms varchar(12) not null,
  title_id varchar(6) not null references titles(title_id),
  primary key (stor_id, ord_num, title_id)
);
create table discounts (
  discounttype varchar(40) not null,
  stor_id char(4) null references stores(stor_id),
  lowqty smallint null,
  highqty smallint null,
  discount decimal(4,2) not null,
  primary key (discount, discounttype)
);
create table jobs (
  job_id smallint primary key,
  job_desc varchar(50) not null,
  min_lvl tinyint not null,
  max_lvl tinyint not null
);
create trigger jobs_identity after insert on jobs
begin
  update jobs set job_id = new.rowid where rowid = new.rowid;
end;
create table employee (
  emp_id char(9) not null primary key,
  fname varchar(20) not null,
  minit char(1) null,
  lname varchar(30) not null,
  job_id smallint not null references jobs(job_id),
  job_lvl tinyint null,
  pub_id char(4) not null references publishers(pub_id),
  hire_date datetime not null
);
create table sysdiagrams (
  name nvarchar(128) not null,
  principal_id int not null,
  diagram_id int primary key,
  version int null,
  definition varbinary null
);
create trigger sysdiagrams_identity after insert on sysdiagrams
begin
  update sysdiagrams set diagram_id = new.rowid where rowid = new.rowid;
end;

