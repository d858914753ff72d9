-- Data-file template (resource\mdb.dtb) for the ADODB stand-in over SQLite: tables, saved queries, seed rows.
-- Declared types give the .NET types: TEXT->String, INT->Integer, DOUBLE->Double, BOOLEAN->Boolean, DATETIME->Date.
CREATE TABLE userinfo(uid TEXT COLLATE NOCASE, uloginid TEXT COLLATE NOCASE, uloginpwd TEXT, uname TEXT COLLATE NOCASE, ulevel INT DEFAULT 0, ulastdate TEXT, ucompanyname TEXT COLLATE NOCASE, userid TEXT COLLATE NOCASE, userpwd TEXT);
CREATE TABLE userkey(uid TEXT COLLATE NOCASE, unbraccount INT DEFAULT 0, unbrautokey INT DEFAULT 0, unbrcustom INT DEFAULT 0, unbritem INT DEFAULT 0, unbritemtag INT DEFAULT 0, unbrmedicare INT DEFAULT 0, unbrmedicine INT DEFAULT 0, unbrorgan INT DEFAULT 0, unbrowner INT DEFAULT 0, unbrsign INT DEFAULT 0, unbrtrade INT DEFAULT 0, unbrtradetag INT DEFAULT 0);
CREATE TABLE ownerinfo(uid TEXT COLLATE NOCASE, owidx TEXT COLLATE NOCASE, owname TEXT COLLATE NOCASE, owsid TEXT COLLATE NOCASE, owtype INT DEFAULT 0, owmemo TEXT COLLATE NOCASE);
CREATE TABLE organinfo(uid TEXT COLLATE NOCASE, oiidx TEXT COLLATE NOCASE, owidx TEXT COLLATE NOCASE, oiname TEXT COLLATE NOCASE, oicode TEXT COLLATE NOCASE, oiid TEXT COLLATE NOCASE, oipwd TEXT, sgnidx TEXT COLLATE NOCASE);
CREATE TABLE signinfo(uid TEXT COLLATE NOCASE, sgnidx TEXT COLLATE NOCASE, sgnname TEXT COLLATE NOCASE, sgnpwd TEXT, sgnpublish TEXT COLLATE NOCASE, sgntype TEXT COLLATE NOCASE, sgnexpireddate TEXT COLLATE NOCASE);
CREATE TABLE accounttype(atidx INT, attype INT, attypename TEXT COLLATE NOCASE, atpart INT, atpartname TEXT COLLATE NOCASE);
CREATE TABLE account(uid TEXT COLLATE NOCASE, aiidx TEXT COLLATE NOCASE, atidx INT DEFAULT 0, owidx TEXT COLLATE NOCASE, oiidx TEXT COLLATE NOCASE, ainame TEXT COLLATE NOCASE, ainumber TEXT COLLATE NOCASE, aipwd TEXT, aiexceptnumber TEXT, aimemo TEXT COLLATE NOCASE,
 airefreshdate TEXT COLLATE NOCASE, airefreshmethod INT DEFAULT 0, airefreshterm INT DEFAULT 0, aibalancepos INT DEFAULT 0, aidisplayterm INT DEFAULT 0, aiisactive BOOLEAN DEFAULT 1);
CREATE TABLE tradeinfo(uid TEXT COLLATE NOCASE, tiidx TEXT COLLATE NOCASE, aiidx TEXT COLLATE NOCASE, tiorder INT DEFAULT 0, tidate DATETIME, titime TEXT COLLATE NOCASE, tidate1 TEXT COLLATE NOCASE, tidayname TEXT COLLATE NOCASE,
 tistatus INT DEFAULT 0, ilidx TEXT COLLATE NOCASE, tilmoney DOUBLE DEFAULT 0, tirmoney DOUBLE DEFAULT 0, tiremark TEXT COLLATE NOCASE, ticardname TEXT COLLATE NOCASE, ticardnumber TEXT COLLATE NOCASE, tibiznumber TEXT COLLATE NOCASE,
 titaxtype TEXT COLLATE NOCASE, tibiztype TEXT COLLATE NOCASE, tibiztypename TEXT COLLATE NOCASE, titaxmoney DOUBLE DEFAULT 0, titotalmoney DOUBLE DEFAULT 0, tideduct TEXT COLLATE NOCASE, timemo TEXT COLLATE NOCASE,
 titagvalue TEXT COLLATE NOCASE, tiisaddfile BOOLEAN DEFAULT 0);
CREATE TABLE tradeinfoon(uid TEXT COLLATE NOCASE, tiidx TEXT COLLATE NOCASE, aiidx TEXT COLLATE NOCASE, tiorder INT DEFAULT 0, tidate DATETIME, titime TEXT COLLATE NOCASE, tidate1 TEXT COLLATE NOCASE, tidayname TEXT COLLATE NOCASE,
 tistatus INT DEFAULT 0, ilidx TEXT COLLATE NOCASE, tilmoney DOUBLE DEFAULT 0, tirmoney DOUBLE DEFAULT 0, tiremark TEXT COLLATE NOCASE, ticardname TEXT COLLATE NOCASE, ticardnumber TEXT COLLATE NOCASE, tibiznumber TEXT COLLATE NOCASE,
 titaxtype TEXT COLLATE NOCASE, tibiztype TEXT COLLATE NOCASE, tibiztypename TEXT COLLATE NOCASE, titaxmoney DOUBLE DEFAULT 0, titotalmoney DOUBLE DEFAULT 0, tideduct TEXT COLLATE NOCASE, timemo TEXT COLLATE NOCASE,
  tiisnew BOOLEAN DEFAULT 0);
CREATE TABLE tradeinfotmp(uid TEXT COLLATE NOCASE, tiidx TEXT COLLATE NOCASE, aiidx TEXT COLLATE NOCASE, tiorder INT DEFAULT 0, tidate DATETIME, titime TEXT COLLATE NOCASE, tidate1 TEXT COLLATE NOCASE, tidayname TEXT COLLATE NOCASE,
 tistatus INT DEFAULT 0, ilidx TEXT COLLATE NOCASE, tilmoney DOUBLE DEFAULT 0, tirmoney DOUBLE DEFAULT 0, tiremark TEXT COLLATE NOCASE, ticardname TEXT COLLATE NOCASE, ticardnumber TEXT COLLATE NOCASE, tibiznumber TEXT COLLATE NOCASE,
 titaxtype TEXT COLLATE NOCASE, tibiztype TEXT COLLATE NOCASE, tibiztypename TEXT COLLATE NOCASE, titaxmoney DOUBLE DEFAULT 0, titotalmoney DOUBLE DEFAULT 0, tideduct TEXT COLLATE NOCASE, timemo TEXT COLLATE NOCASE,
  tiisnew BOOLEAN DEFAULT 0);
CREATE TABLE itemupper(uid TEXT COLLATE NOCASE, iuidx TEXT COLLATE NOCASE, iuname TEXT COLLATE NOCASE);
CREATE TABLE itemlower(uid TEXT COLLATE NOCASE, ilidx TEXT COLLATE NOCASE, iuidx TEXT COLLATE NOCASE, ilname TEXT COLLATE NOCASE, ilorder INT DEFAULT 0, ilfixed BOOLEAN DEFAULT 0);
-- A deleted ledger takes its trades with it, and a deleted owner its ledgers, as the delete messages say (cascading relationships).
CREATE TRIGGER account_delete AFTER DELETE ON account BEGIN
 DELETE FROM tradeinfo WHERE aiidx=OLD.aiidx; DELETE FROM tradeinfoon WHERE aiidx=OLD.aiidx; END;
CREATE TRIGGER ownerinfo_delete AFTER DELETE ON ownerinfo BEGIN DELETE FROM account WHERE owidx=OLD.owidx; END;
-- The older names of the account-subject tables, which dlgCSV's import and mdTrade's lookups read.
ALTER TABLE itemupper ADD COLUMN classidx TEXT GENERATED ALWAYS AS (iuidx) VIRTUAL;
ALTER TABLE itemupper ADD COLUMN upperidx TEXT GENERATED ALWAYS AS (iuidx) VIRTUAL;
ALTER TABLE itemlower ADD COLUMN upperidx TEXT GENERATED ALWAYS AS (iuidx) VIRTUAL;
ALTER TABLE itemlower ADD COLUMN lowername TEXT GENERATED ALWAYS AS (ilname) VIRTUAL;
CREATE VIEW itemclass AS SELECT iuidx AS classidx, iuname AS classname, IIF(iuidx LIKE '%\_1' ESCAPE '\', 1, -1) AS classtype FROM itemupper;
CREATE TABLE tagmain(uid TEXT COLLATE NOCASE, tmidx TEXT COLLATE NOCASE, tmname TEXT COLLATE NOCASE, tmmemo TEXT COLLATE NOCASE, tmtype INT DEFAULT 0, tmfixed BOOLEAN DEFAULT 0);
CREATE TABLE tagsub(uid TEXT COLLATE NOCASE, tmidx TEXT COLLATE NOCASE, targetidx TEXT COLLATE NOCASE);
CREATE TABLE autokeyword(uid TEXT COLLATE NOCASE, akwidx TEXT COLLATE NOCASE, ilidx TEXT COLLATE NOCASE, akwkeyword TEXT COLLATE NOCASE, akwconditionidx INT DEFAULT 0, akwconditionname TEXT COLLATE NOCASE,
 akwallaccount BOOLEAN DEFAULT 0, akwisitem BOOLEAN DEFAULT 0, akwisplace BOOLEAN DEFAULT 0, akwislmoney BOOLEAN DEFAULT 0, akwisrmoney BOOLEAN DEFAULT 0, akwistotal BOOLEAN DEFAULT 0, akwitemtype INT DEFAULT 0,
 akwlowername TEXT COLLATE NOCASE, akwmemo TEXT COLLATE NOCASE, akwopponentidx TEXT COLLATE NOCASE, akwuseplace TEXT COLLATE NOCASE);
CREATE TABLE autokeyaccount(akwidx TEXT COLLATE NOCASE, aiidx TEXT COLLATE NOCASE);
CREATE TABLE medicareinfo(uid TEXT COLLATE NOCASE, miidx TEXT COLLATE NOCASE, aiidx TEXT COLLATE NOCASE, ilidx TEXT COLLATE NOCASE, miorder INT DEFAULT 0, mitype TEXT COLLATE NOCASE, mitask TEXT COLLATE NOCASE,
 midate DATETIME, mipaydate DATETIME, midoedate TEXT COLLATE NOCASE, miclaimdate TEXT COLLATE NOCASE, miselfmoney DOUBLE DEFAULT 0, mitreasurymoney DOUBLE DEFAULT 0, mitotalmoney DOUBLE DEFAULT 0,
 miincometax DOUBLE DEFAULT 0, miresidenttax DOUBLE DEFAULT 0, mitaxtotal DOUBLE DEFAULT 0, miclaimmoney DOUBLE DEFAULT 0, miholdmoney DOUBLE DEFAULT 0, mirealpaymoney DOUBLE DEFAULT 0,
 mireturnselfmoney DOUBLE DEFAULT 0, mivirtualmoney DOUBLE DEFAULT 0, mirestorationmoney DOUBLE DEFAULT 0);
CREATE TABLE medicineinfo(uid TEXT COLLATE NOCASE, mcidx TEXT COLLATE NOCASE, aiidx TEXT COLLATE NOCASE, mcenterdate DATETIME, mcname TEXT COLLATE NOCASE, mctype INT DEFAULT 0, mcsupply TEXT COLLATE NOCASE,
 mcsummarycode TEXT COLLATE NOCASE, mcstandardcode TEXT COLLATE NOCASE, mcdangertype INT DEFAULT 0, mcdangergrade INT DEFAULT 0, mcpacketunit TEXT COLLATE NOCASE, mcsupplynumber TEXT COLLATE NOCASE,
 mcunitprice DOUBLE DEFAULT 0, mcsupplymoney DOUBLE DEFAULT 0, mcreturn TEXT COLLATE NOCASE, mcmanufacture TEXT COLLATE NOCASE, mcexpireddate TEXT COLLATE NOCASE);
CREATE TABLE holidayinfo(holdate DATETIME, holname TEXT COLLATE NOCASE);
CREATE TABLE reporttemp(rptidx INT);
-- Defaults that qr_new_user_* copy for a new user (keys get the prefix <uid>_).
CREATE TABLE def_itemupper(iuidx TEXT, iuname TEXT);
CREATE TABLE def_itemlower(ilidx TEXT, iuidx TEXT, ilname TEXT, ilorder INT, ilfixed BOOLEAN);
CREATE TABLE def_tagmain(tmidx TEXT, tmname TEXT, tmmemo TEXT, tmtype INT, tmfixed BOOLEAN);
CREATE TABLE def_tagsub(tmidx TEXT, targetidx TEXT);
-- Saved queries (adCmdStoredProc): Jet SQL, parameters as @name.
CREATE TABLE jetquery(qname TEXT PRIMARY KEY COLLATE NOCASE, qsql TEXT);
INSERT INTO jetquery VALUES
('qr_new_user_itemupper', 'INSERT INTO itemupper (uid,iuidx,iuname) SELECT u.uid,u.uid & ''_'' & d.iuidx,d.iuname FROM def_itemupper AS d,(SELECT uid FROM userinfo WHERE uloginid=@userid) AS u'),
('qr_new_user_itemlower', 'INSERT INTO itemlower (uid,ilidx,iuidx,ilname,ilorder,ilfixed) SELECT u.uid,u.uid & ''_'' & d.ilidx,u.uid & ''_'' & d.iuidx,d.ilname,d.ilorder,d.ilfixed FROM def_itemlower AS d,(SELECT uid FROM userinfo WHERE uloginid=@userid) AS u'),
('qr_new_user_tagmain', 'INSERT INTO tagmain (uid,tmidx,tmname,tmmemo,tmtype,tmfixed) SELECT u.uid,u.uid & ''_'' & d.tmidx,d.tmname,d.tmmemo,d.tmtype,d.tmfixed FROM def_tagmain AS d,(SELECT uid FROM userinfo WHERE uloginid=@userid) AS u'),
('qr_new_user_tagsub', 'INSERT INTO tagsub (uid,tmidx,targetidx) SELECT u.uid,u.uid & ''_'' & d.tmidx,u.uid & ''_'' & d.targetidx FROM def_tagsub AS d,(SELECT uid FROM userinfo WHERE uloginid=@userid) AS u'),
('qr_accountdisplaygroup', 'SELECT ''000'' AS dispkey,''즐겨찾기'' AS typename FROM reporttemp WHERE rptidx=1 UNION ALL SELECT DISTINCT RIGHT(''0'' & attype,2),attypename FROM accounttype ORDER BY 1');
-- atidx, attype (1 현금 .. 8 부채장부, 6 기타기관), atpart, names.
INSERT INTO accounttype VALUES
(1,1,'현금',1,'현금출납장'),(3,2,'은행',1,'보통예금'),(4,2,'은행',2,'적금'),(5,2,'은행',3,'정기예금'),(6,2,'은행',4,'은행대출'),(7,2,'은행',5,'펀드'),(8,2,'은행',6,'외화예금'),(9,2,'은행',7,'기타예금'),
(10,3,'신용카드',1,'신용카드'),(11,3,'신용카드',2,'체크카드'),(12,4,'증권',1,'CMA'),(13,4,'증권',2,'신탁'),(14,4,'증권',3,'주식'),(15,5,'보험',1,'보장성보험'),(16,5,'보험',2,'저축성보험'),
(20,6,'기타기관',1,'간편결제'),(21,6,'기타기관',2,'선불카드'),(22,6,'기타기관',3,'현금영수증'),(23,6,'기타기관',4,'사업용계좌'),(24,6,'기타기관',5,'세금계산서'),(25,6,'기타기관',6,'사업용카드'),
(26,6,'기타기관',7,'지로'),(27,6,'기타기관',8,'카드매출'),(28,6,'기타기관',9,'건강보험'),(29,6,'기타기관',10,'의료기관'),(40,6,'기타기관',11,'자동차보험'),(41,6,'기타기관',12,'신용카드매출'),
(30,7,'자산장부',1,'자산'),(35,8,'부채장부',1,'부채');
INSERT INTO def_itemupper VALUES ('1','매출'),('2','경비'),('3','기타');
INSERT INTO def_itemlower VALUES
('1','1','요양급여매출',1,1),('2','1','의료급여매출',2,1),('3','1','요양정보기타매출',3,1),('4','1','신용카드매출',4,1),('5','1','현금영수증매출',5,1),('6','1','현금매출',6,1),('7','1','기타매출',7,0),
('8','2','급여',1,0),('9','2','임차료',2,0),('10','2','의약품비',3,0),('11','2','재료비',4,0),('12','2','통신비',5,0),('13','2','수도광열비',6,0),('14','2','세금과공과',7,0),('15','2','복리후생비',8,0),
('16','2','카드대금',9,0),('17','2','이자비용',10,0),('18','2','기타경비',11,0),('19','3','계좌이체',1,0),('20','3','기타',2,0);
INSERT INTO def_tagmain VALUES ('1','현금매출','',0,1),('2','기타매출','',0,1);
INSERT INTO def_tagsub VALUES ('1','6'),('2','7');
INSERT INTO autokeyword (uid,akwidx,ilidx,akwkeyword,akwconditionidx,akwconditionname,akwallaccount,akwisitem,akwisplace,akwlowername,akwmemo,akwopponentidx,akwuseplace) VALUES
('','1','1','건강보험',0,'포함할 때',1,0,1,'요양급여매출','','',''),('','2','2','의료급여',0,'포함할 때',1,0,1,'의료급여매출','','',''),
('','3','13','한국전력',0,'포함할 때',1,0,1,'수도광열비','','',''),('','4','17','이자',0,'포함할 때',1,0,1,'이자비용','','','');
WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i+1 FROM n WHERE i<33) INSERT INTO reporttemp SELECT i FROM n;
WITH RECURSIVE y(v) AS (SELECT 2020 UNION ALL SELECT v+1 FROM y WHERE v<2035), f(md,nm) AS (VALUES ('01-01','신정'),('03-01','삼일절'),('05-05','어린이날'),('06-06','현충일'),('08-15','광복절'),('10-03','개천절'),('10-09','한글날'),('12-25','성탄절'))
INSERT INTO holidayinfo SELECT v || '-' || md || ' 00:00:00', nm FROM y, f;
INSERT INTO holidayinfo VALUES ('2024-02-09 00:00:00','설날'),('2024-02-10 00:00:00','설날'),('2024-02-11 00:00:00','설날'),('2024-05-15 00:00:00','부처님오신날'),('2024-09-16 00:00:00','추석'),('2024-09-17 00:00:00','추석'),('2024-09-18 00:00:00','추석'),
('2025-01-28 00:00:00','설날'),('2025-01-29 00:00:00','설날'),('2025-01-30 00:00:00','설날'),('2025-05-05 00:00:00','부처님오신날'),('2025-10-05 00:00:00','추석'),('2025-10-06 00:00:00','추석'),('2025-10-07 00:00:00','추석'),
('2026-02-16 00:00:00','설날'),('2026-02-17 00:00:00','설날'),('2026-02-18 00:00:00','설날'),('2026-05-24 00:00:00','부처님오신날'),('2026-09-24 00:00:00','추석'),('2026-09-25 00:00:00','추석'),('2026-09-26 00:00:00','추석');
