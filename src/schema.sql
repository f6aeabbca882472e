create table 漫游网站 (id integer primary key autoincrement, 网站名称 text, 网站地址 text);
create table 过虑 (id integer primary key autoincrement, 过虑名称 text, cid integer, cidname text);
create table 包含 (id integer primary key autoincrement, 包含名称 text, cid integer, cidname text);
