-- The company database: only the tables and columns that the program reads.
create table glmast (brancode int, vochtype varchar(3), vochno varchar(15), vochdate date, corrcode varchar(15), refno varchar(25), sordno varchar(15), projcode int, iscancel int, entruser varchar(15));
create table ictran (brancode int, vochtype varchar(3), vochno varchar(15), tranno int, itemcode varchar(20), locacode varchar(10), qty numeric(18,3), amount numeric(18,2), discamnt numeric(18,2), staxamnt numeric(18,2), netamnt numeric(18,2));
create table glaccts (brancode int, acctcode varchar(15), acctdesc varchar(60));
create table icitems (itemcode varchar(20), itemdesc varchar(60), pkngunit varchar(10));
create table icloca (brancode int, locacode varchar(10));
create table projmast (projcode int, projdesc varchar(60));
