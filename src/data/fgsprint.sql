-- =====================================================================================
-- FGSprint.dll  -  Microsoft Access (Jet 4.0) database, used through OleDb
--   conn3 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='%PUBLIC%\Documents\FGSsoftware\POS\
--            config\FGSprint.dll';Jet OLEDB:Database Password='<PAWo>'"  (cmd, PrintA, PrinterA)
-- Written here as plain SQLite DDL for an SQLite-backed replacement.  Access semantics the
-- replacement has to keep:
--   * text comparison is case-insensitive: Frm05PrintSprache updates WHERE id = 'Bill_Head'
--     while the row is read as 'Bill_head'; Frm05ChangeMenuTab updates ID = 'tab1' etc. while
--     Frm05AdminMain reads 'Tab1'/'tab1'  ->  id ... COLLATE NOCASE.
--   * Frm05PrintSprache (9 UPDATEs) and Frm05Barfine (3 UPDATEs) write
--       UPDATE PrintSprache SET  PrintSprache.<Column> = ...   (table-qualified SET column)
--     which SQLite rejects ("near '.': syntax error"); the replacement must strip the prefix.
--   * modLimit: "update dbOrt set DBort=? where ID=1" with cmd.Parameters.AddWithValue("?", ..)
--     (positional OleDb parameter); Frm09Port / Frm05PrintSprache / Frm05ChangeMenuTab use
--     @names, which OleDb binds by position.
--   * Frm09Port writes "Cutpaper= True" / "False" (VB Boolean.ToString); SQLite >= 3.23 reads
--     TRUE/FALSE as 1/0.
-- Statements in the code:
--   ModOpenDB.FillPrintLangu  Select id, Thai, English, Deutsch, Italian, French, Spain, Portuguese,
--                             Turkiye, Norway, Sweden, Russian, Serbian, Netherland, Arabic, China,
--                             Korea, Japan from PrintSprache
--   ModOpenDB.FillPrinter     Select PrID, Bon, Port, dbpass, Cutpaper, PriLayout, MenuNo
--                             from PriPort ORDER BY PriPort.PrID
--   Frm09Port                 update PriPort set Port= @Port where ((PriPort.PrID)=11)
--                             update PriPort set Port= @Port, dbpass= <n>, Cutpaper= True|False,
--                               PriLayout= @PriLayout, MenuNo= <n> where ((PriPort.PrID)=<n>)
--   Frm05PrintSprache         UPDATE PrintSprache SET  PrintSprache.<PrLayout> = @Wert
--                               WHERE(((PrintSprache.id) = 'Bill_Head'|'Bill_TaxID'|'table'|
--                               'suBtotal'|'discount'|'locTax'|'Bill_F5'|'sum'|'inclVat'))
--   Frm05Barfine              UPDATE PrintSprache SET  PrintSprache.<PrLayout> = '<text>'
--                               WHERE(((PrintSprache.id) = 'BarFine'|'Fine1'|'Fine2'))
--   Frm05ChangeMenuTab        update PrintSprache set <PrLayout> = @TabText where ID=@TabId
--                               (@TabId = tab1..tab6 | tab6b)
--   modLimit.Main (Lan <> 0)  SELECT * FROM dbOrt ;  update dbOrt set DBort=? where ID=1
-- =====================================================================================

-- ---------------------------------------------------------------------------------
-- PrintSprache : receipt / print captions.  GetCaptionPr(x, id) = PrintT.Rows.Find(id)(PrLayout)
--   -> every id in printcaptions.txt needs a row (missing id -> NullReferenceException) and
--   PrLayout (from PriPort.PriLayout or from Tranlation(idLang)) must be one of these
--   column names.  idLang -> column: th Thai, en English, de Deutsch, it Italian, fr French,
--   es Spain, pt Portuguese, tr Turkiye, nr Norway, sv Sweden, ru Russian, sr Serbian,
--   nl Netherland, ar Arabic, cn China, kr Korea, jp Japan.
-- ---------------------------------------------------------------------------------
CREATE TABLE PrintSprache (
    id TEXT PRIMARY KEY NOT NULL COLLATE NOCASE,
    Thai TEXT,
    English TEXT,
    Deutsch TEXT,
    Italian TEXT,
    French TEXT,
    Spain TEXT,
    Portuguese TEXT,
    Turkiye TEXT,
    Norway TEXT,
    Sweden TEXT,
    Russian TEXT,
    Serbian TEXT,
    Netherland TEXT,
    Arabic TEXT,
    China TEXT,
    Korea TEXT,
    Japan TEXT
);

-- Required rows: 64 ids (case-insensitive).  Case variants used in the code (same row): Pet/pet; Tab1/tab1; Tab2/tab2; Tab3/tab3; Tab4/tab4; Tab5/tab5; Tab6/tab6; Tab6b/tab6b
INSERT INTO PrintSprache (id) VALUES
 ('acc00'), ('acc01'), ('acc02'), ('acc03'), ('acc04'), ('acc05'), ('acc06'), ('acc07'), ('b1'), ('BarFine'),
 ('Bill_F5'), ('Bill_head'), ('Bill_Netto'), ('Bill_TaxID'), ('Bill_Total'), ('Bill_Umsatz'), ('BillBrutto'), ('CapOrd'), ('cashier'), ('Day'),
 ('delBons'), ('discount'), ('EndReport'), ('Fine1'), ('Fine2'), ('incl'), ('inclVat'), ('k1'), ('k2'), ('k3'),
 ('locTax'), ('obBefore'), ('obNew'), ('orderbon'), ('Pet'), ('REAanlage'), ('REAanlass'), ('REAbewkst'), ('REAFirma'), ('REAperson'),
 ('REAtip'), ('REAunterschr'), ('salelist'), ('serv'), ('suBtotal'), ('sum'), ('Tab1'), ('Tab2'), ('Tab3'), ('Tab4'),
 ('Tab5'), ('Tab6'), ('Tab6b'), ('table'), ('ZaA'), ('ZaB'), ('ZaC'), ('ZaD'), ('ZaE'), ('ZaF'),
 ('ZaK'), ('ZaO'), ('ZaS'), ('Zax');

-- ---------------------------------------------------------------------------------
-- PriPort : printer assignment.  FillPrinter loads it ORDER BY PrID into PrinterT
--   (PrID Integer, Bon String, Port String, dbpass Integer, Cutpaper Boolean,
--   PriLayout String, MenuNo Double); the code then addresses PrinterT.Rows(0..9) BY POSITION,
--   so at least ten rows must exist (Rows(9) = order slip).  PrID 11 = cash drawer / customer
--   display: its Port becomes CashDrawer ('no' = none, a printer name, or Com1..Com3).
--     Port      printer name, 'SCREEN' (preview form) or 'not print' (skip); the trial
--               version (VArt "T") only lets Frm09Port save SCREEN / not print
--     dbpass    paper width in mm (converted to a number; NULL/non-numeric throws)
--     Cutpaper  0/1 (CBool)
--     PriLayout PrintSprache column name (e.g. 'English'); used as PrLayout -> must exist
--     MenuNo    menu language 1 or 2 (PrLangu)
--     Bon       caption id shown in Frm09Port via GetCaption(idLang, Bon) -> must be a
--               Sprache.id (values below are suggestions using existing caption ids)
--   Row use (position = PrID - 1 when PrIDs are 1..11):
--     0 PRD bar work paper (makeby B)      1 PRK kitchen 1 (K)      2 PRTK kitchen 2 (T)
--     3 FRUE kitchen 3 (F)                 4 PRI bill, PRLady, BWK, Frm05PrintSprache preview
--     5 PRDay / PrintDayEK / PrVKB day reports, menu print (FrmPrintXmenu)
--     6 reprint preview layout (FrmPrint20)  7 repPRI / PRIafterPay bill reprint
--     8 Pet petty-cash voucher             9 PRO order slip           (PrID 11) cash drawer
-- ---------------------------------------------------------------------------------
CREATE TABLE PriPort (
    PrID      INTEGER PRIMARY KEY NOT NULL,
    Bon       TEXT,
    Port      TEXT    NOT NULL DEFAULT 'SCREEN',
    dbpass    INTEGER NOT NULL DEFAULT 80,
    Cutpaper  INTEGER NOT NULL DEFAULT 0,
    PriLayout TEXT    NOT NULL DEFAULT 'English',
    MenuNo    REAL    NOT NULL DEFAULT 1
);
INSERT INTO PriPort (PrID, Bon, Port, dbpass, Cutpaper, PriLayout, MenuNo) VALUES
 (1,  'b1',       'SCREEN', 80, 0, 'English', 1),
 (2,  'k',        'SCREEN', 80, 0, 'English', 1),
 (3,  's',        'SCREEN', 80, 0, 'English', 1),
 (4,  's3',       'SCREEN', 80, 0, 'English', 1),
 (5,  'head',     'SCREEN', 80, 0, 'English', 1),
 (6,  'PrDay',    'SCREEN', 80, 0, 'English', 1),
 (7,  'repPri',   'SCREEN', 80, 0, 'English', 1),
 (8,  'repPri',   'SCREEN', 80, 0, 'English', 1),
 (9,  'Pet',      'SCREEN', 80, 0, 'English', 1),
 (10, 'orderbon', 'SCREEN', 80, 0, 'English', 1),
 (11, 'cashdoor', 'no',     80, 0, 'English', 1);

-- ---------------------------------------------------------------------------------
-- dbOrt : location of Restaurant.Rdb when besitzer.Lan <> 0.  modLimit reads the first row
--   (dr("DBort"), NULL allowed) and updates ID = 1 -> row 1 must exist.
-- ---------------------------------------------------------------------------------
CREATE TABLE dbOrt (
    ID    INTEGER PRIMARY KEY NOT NULL,
    DBort TEXT
);
INSERT INTO dbOrt (ID, DBort) VALUES (1, NULL);

-- The program's own texts are not shipped: each print caption's text is its id, in every language.
UPDATE PrintSprache SET Thai = id, English = id, Deutsch = id, Italian = id, French = id, Spain = id,
    Portuguese = id, Turkiye = id, Norway = id, Sweden = id, Russian = id, Serbian = id,
    Netherland = id, Arabic = id, China = id, Korea = id, Japan = id;
