-- The schema and first-run data of the database file passrem.mdb, which the build makes beside the program.
create table config (idn integer primary key, pwd text);
create table pwdrem (idn integer primary key autoincrement, app text, lgn text, pwd text, nts text, dlf integer default 0);
-- The first-run access password, superuser, as EncryptIT stores it.
insert into config (idn, pwd) values (1, 'G/LpR2bbjFsW5svcShQq+A==');
