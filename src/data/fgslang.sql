-- =====================================================================================
-- FGSlang.dll  -  language SQLite database
--   SQLconn6 = "Data Source=%PUBLIC%\Documents\FGSsoftware\Common\FGSlang.dll", always opened
--   after SQLconn6.SetPassword(DbPwL) (System.Data.SQLite encryption).
-- Statements in the code:
--   modLimit.Main            SELECT lang FROM tlang                (first row -> idLang)
--   Frm00selectPerson /
--   Frm05AdminMain.Reports16To21AndExit  update tlang set lang= @lang          (no WHERE: all rows)
--   ModOpenDB.FillLangu      Select id, <Mid(idLang,1,2)> from Sprache
-- GetCaption(idLang, id) then does LT.Rows.Find(id) (DataTable, case-INsensitive) and returns
-- the column named idLang; an id that is missing throws (NullReferenceException), a NULL text
-- gives "".  Therefore every id listed in captions.txt must have a row, and the column named
-- after every language code the program can switch to must exist.
-- =====================================================================================

-- One row; lang = two-letter code used as Sprache column name (also picks the print layout
-- column through ModFunctions.Tranlation).  With no row idLang stays Nothing and FillLangu
-- builds the invalid query "Select id,  from Sprache".
CREATE TABLE tlang (
    lang TEXT NOT NULL DEFAULT 'en'
);
INSERT INTO tlang (lang) VALUES ('en');

-- Language codes the program can select (Frm05ChangeLangu; Frm03Order.StartWaitAndQuantity and
-- Frm03Order.StartWaitAndClose switch to 'th' temporarily to build sellTxt):
--   th en de it fr es pt tr nr sv ru sr nl ar cn kr jp
-- id compared case-insensitively by the DataTable (billNr/billnr, Kz1/kz1, Serv/serv are
-- the same row) -> COLLATE NOCASE keeps SQLite consistent with that.
CREATE TABLE Sprache (
    id TEXT PRIMARY KEY NOT NULL COLLATE NOCASE,
    th TEXT,
    en TEXT,
    de TEXT,
    it TEXT,
    fr TEXT,
    es TEXT,
    pt TEXT,
    tr TEXT,
    nr TEXT,
    sv TEXT,
    ru TEXT,
    sr TEXT,
    nl TEXT,
    ar TEXT,
    cn TEXT,
    kr TEXT,
    jp TEXT
);

-- Required rows: every caption id the code looks up (267 ids, case-insensitive; texts to be filled in).
-- Ids that differ only in case (one row each): billNr/billnr; Kz1/kz1; Serv/serv
INSERT INTO Sprache (id) VALUES
 ('01Wait'), ('01WaitStart'), ('08'), ('1001'), ('123'), ('124'), ('1add'), ('1clear'), ('1no'), ('1yes'),
 ('32'), ('41'), ('45'), ('53'), ('54'), ('a001'), ('ABC'), ('accname'), ('accPosibl'), ('AddDate'),
 ('away'), ('b001'), ('b002'), ('b003'), ('b004'), ('b005'), ('b006'), ('b017'), ('b018'), ('b1'),
 ('Backup2'), ('Backup3'), ('Backup4'), ('billNr'), ('boss'), ('cashdoor'), ('changeprice'), ('changeTable'), ('changeTable1'), ('changeTable2'),
 ('clean1'), ('clear'), ('come'), ('curr'), ('db'), ('dblEdit'), ('dbNotFound'), ('dbNotFound2'), ('delDB1'), ('delDB2'),
 ('delDB3'), ('delDB4'), ('delDB5'), ('delDB6'), ('Ex1'), ('Ex2'), ('excl'), ('F10'), ('F4'), ('F5'),
 ('F5bill'), ('F6'), ('foot1'), ('foot2'), ('Free'), ('Friday'), ('g001'), ('g102'), ('g103'), ('go'),
 ('grandtotal'), ('happy'), ('head'), ('incl'), ('income'), ('j002'), ('k'), ('k002'), ('k003'), ('k004'),
 ('k006'), ('k007'), ('k008'), ('k009'), ('k020'), ('Kz0'), ('Kz1'), ('kz2'), ('l009'), ('l017'),
 ('l026'), ('l110'), ('l116'), ('l136'), ('l145'), ('l160'), ('l162'), ('L3'), ('L32'), ('L38'),
 ('L4'), ('L5'), ('L6'), ('L7'), ('LadyDr'), ('LagSell'), ('layout'), ('layout2'), ('LgMax'), ('LGOrder'),
 ('LgStock'), ('m007'), ('m008'), ('m015'), ('m103'), ('MenuIt'), ('MenuItchange'), ('min'), ('monday'), ('monin'),
 ('monout'), ('month'), ('MS23'), ('MS30'), ('MS31'), ('MS34'), ('MS38'), ('MS45'), ('name'), ('Nodata'),
 ('notAktiv'), ('nP'), ('o7'), ('obBefore'), ('Onli1Boss'), ('OpBill1'), ('OpBill2'), ('OpBill3'), ('OpBill4'), ('OpBill5'),
 ('OpBill6'), ('OpBill7'), ('OpBill8'), ('orderbon'), ('outside'), ('ovview'), ('PapNorm'), ('PapRoll'), ('payCash'), ('payment'),
 ('peracc'), ('peracc1'), ('peraccnet'), ('perday'), ('permenu'), ('permonth'), ('perStaff'), ('pertable'), ('Pet'), ('plus'),
 ('Pr1or2'), ('prbill'), ('prbon'), ('Prcutter'), ('PRD'), ('PrDay'), ('price'), ('printer'), ('printerport'), ('PrintWords'),
 ('PriVouch'), ('PrLayout'), ('PrM'), ('PrMenu'), ('PRmm'), ('PrSc'), ('PrSeting'), ('PrWhat'), ('r001'), ('r009'),
 ('r010'), ('r011'), ('r014'), ('r030'), ('r031'), ('r032'), ('R16'), ('R36'), ('R37'), ('R4'),
 ('REAbewkst'), ('recNr'), ('refresh'), ('reopen'), ('repPri'), ('RepStart'), ('rest'), ('rgbetr'), ('rgnr'), ('s'),
 ('s3'), ('SalNoBill'), ('Saturday'), ('Sellreport'), ('Serv'), ('sort'), ('std'), ('sum'), ('sunday'), ('t'),
 ('t002'), ('t004'), ('t008'), ('table'), ('thuesday'), ('Thursday'), ('time'), ('TimeFr'), ('TKBy'), ('TKHi'),
 ('TKkey'), ('TKkeyLeo'), ('TKnoKey'), ('TKnotTime'), ('TKonlyTimeSt'), ('TKRot'), ('TKSelTimeRec'), ('TKTimekeep'), ('to'), ('total'),
 ('TotBrut'), ('TotNet'), ('Tvnotsave'), ('UI1'), ('UI2'), ('UI3'), ('UI4'), ('UI5'), ('UI6'), ('unpaid'),
 ('v1'), ('v10'), ('v11'), ('v12'), ('v13'), ('v14'), ('v15'), ('v16'), ('v17'), ('v18'),
 ('v2'), ('v3'), ('v4'), ('v5'), ('v8'), ('v9'), ('val'), ('Wednesday'), ('will01'), ('will02'),
 ('will03'), ('win'), ('x06'), ('x08'), ('y001'), ('youwdel'), ('Zeitfehler');

-- The program's own texts are not shipped: each caption's text is its id, in every language.
UPDATE Sprache SET th = id, en = id, de = id, it = id, fr = id, es = id, pt = id, tr = id, nr = id,
    sv = id, ru = id, sr = id, nl = id, ar = id, cn = id, kr = id, jp = id;
