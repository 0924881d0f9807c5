-- The Lead Search tables, in their plainest working form. Run again, it changes nothing.
create table if not exists HOSPITAL (
    HOC_CODE varchar(10) primary key,
    HON_DECIMAL integer not null
);
insert into HOSPITAL (HOC_CODE, HON_DECIMAL) select 'H1', 2 where not exists (select 1 from HOSPITAL);

create table if not exists SALUTATION (
    SAC_CODE varchar(5) primary key,
    SAC_ALIAS varchar(10) not null
);
insert into SALUTATION (SAC_CODE, SAC_ALIAS) values ('MR', 'Mr.'), ('MRS', 'Mrs.'), ('MS', 'Ms.'), ('DR', 'Dr.')
    on conflict do nothing;

create table if not exists USERS (
    USC_CODE varchar(10) primary key,
    USC_NAME varchar(50) not null
);
insert into USERS (USC_CODE, USC_NAME) values ('ADMIN', 'Administrator') on conflict do nothing;

create table if not exists MKLEAD (
    LDC_SLNO serial primary key,
    LDC_MHCODE varchar(10) not null,
    LDC_NO varchar(20) not null,
    LDD_DATE date not null,
    LDC_ENQFROM char(1) not null check (LDC_ENQFROM in ('P', 'O')),
    LDC_PTNO varchar(10),
    ENC_REFPTNO varchar(10),
    LDC_SACODE varchar(5) references SALUTATION,
    LDC_PTNAME varchar(100) not null,
    LDC_TITLE varchar(100),
    LDC_DESC varchar(500),
    LDC_USER varchar(10) references USERS
);
