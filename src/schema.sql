create table if not exists Customers (
    cust_pk integer primary key,
    cust_Company varchar(50),
    cust_FirstName varchar(50),
    cust_LastName varchar(50),
    cust_Address1 varchar(50),
    cust_Address2 varchar(50),
    cust_City varchar(50)
);

create table if not exists Orders (
    or_pk integer primary key,
    or_cust_pk integer,
    or_ponumber varchar(25),
    or_Created datetime,
    or_Version integer
);
