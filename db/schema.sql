-- The company database tables that the purchase register reads, with only the columns it uses.
CREATE TABLE glbran (brancode int NOT NULL PRIMARY KEY, brandesc varchar(50));
CREATE TABLE glaccts (brancode int NOT NULL, acctcode varchar(20) NOT NULL, acctdesc varchar(100), PRIMARY KEY (brancode, acctcode));
CREATE TABLE icitems (itemcode varchar(20) NOT NULL PRIMARY KEY, itemdesc varchar(100), pkngunit varchar(20));
CREATE TABLE icloca (brancode int NOT NULL, locacode varchar(20) NOT NULL, locadesc varchar(100), PRIMARY KEY (brancode, locacode));
CREATE TABLE icbrand (brandcode varchar(20) NOT NULL PRIMARY KEY, branddesc varchar(100));
CREATE TABLE glpctr (pctrcode varchar(20) NOT NULL PRIMARY KEY, pctrdesc varchar(100));
CREATE TABLE glproj (projcode int NOT NULL PRIMARY KEY, projdesc varchar(100));
CREATE TABLE glmast (brancode int NOT NULL, vochtype varchar(3) NOT NULL, vochno int NOT NULL, vochdate datetime NOT NULL,
  corrcode varchar(20), refno varchar(25), projcode int, iscancel int, pctrcode varchar(20), PRIMARY KEY (brancode, vochtype, vochno));
CREATE TABLE ictran (brancode int NOT NULL, vochtype varchar(3) NOT NULL, vochno int NOT NULL, tranno int NOT NULL,
  locacode varchar(20), itemcode varchar(20), qty numeric(18,3), rate numeric(18,4), amount numeric(18,2),
  discpct numeric(9,2), discamnt numeric(18,2), staxpct numeric(9,2), staxamnt numeric(18,2), netamnt numeric(18,2),
  drcrsign int NOT NULL, PRIMARY KEY (brancode, vochtype, vochno, tranno));
