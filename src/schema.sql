-- Goods receiving (FRMRMRICM): tables read and written by CLERMRICM, every one keyed by the company (codditt)

-- accounts: F supplier, C customer
CREATE TABLE anagra (
  codditt TEXT NOT NULL,
  an_conto INTEGER NOT NULL,
  an_descr1 TEXT,
  an_tipo TEXT,
  PRIMARY KEY (codditt, an_conto)
);

-- articles: units (unmis, unmis2 / conver, confez2 / qtacon2), flags S/N (phases, locations, lots, serials), picking and stock location
CREATE TABLE artico (
  codditt TEXT NOT NULL,
  ar_codart TEXT NOT NULL,
  ar_descr TEXT,
  ar_unmis TEXT,
  ar_unmis2 TEXT,
  ar_conver DOUBLE DEFAULT 0,
  ar_confez2 TEXT,
  ar_qtacon2 DOUBLE DEFAULT 0,
  ar_gesfasi TEXT DEFAULT 'N',
  ar_gesubic TEXT DEFAULT 'N',
  ar_geslotti TEXT DEFAULT 'N',
  ar_gesmatr TEXT DEFAULT 'N',
  ar_ubicaz TEXT DEFAULT '',
  ar_ubicst TEXT DEFAULT '',
  PRIMARY KEY (codditt, ar_codart)
);

-- barcodes of the articles (unit, phase, size)
CREATE TABLE barcode (
  codditt TEXT NOT NULL,
  bc_code TEXT NOT NULL,
  bc_codart TEXT,
  bc_unmis TEXT,
  bc_fase INTEGER DEFAULT 0,
  bc_tagl TEXT DEFAULT '',
  PRIMARY KEY (codditt, bc_code)
);

-- phases of an article
CREATE TABLE artfasi (
  codditt TEXT NOT NULL,
  af_codart TEXT NOT NULL,
  af_fase INTEGER NOT NULL,
  af_descr TEXT,
  PRIMARY KEY (codditt, af_codart, af_fase)
);

-- document header: tm_vistato E ready to receive, P receipt in progress, S received
CREATE TABLE testmag (
  codditt TEXT NOT NULL,
  tm_tipork TEXT NOT NULL,
  tm_anno INTEGER NOT NULL,
  tm_serie TEXT NOT NULL,
  tm_numdoc INTEGER NOT NULL,
  tm_datdoc DATE,
  tm_conto INTEGER,
  tm_magaz INTEGER DEFAULT 0,
  tm_vistato TEXT DEFAULT 'E',
  tm_numpar INTEGER DEFAULT 0,
  tm_alfpar TEXT DEFAULT '',
  tm_datpar DATE,
  tm_riferim TEXT DEFAULT '',
  PRIMARY KEY (codditt, tm_tipork, tm_anno, tm_serie, tm_numdoc)
);

-- document rows, with the announced load unit (mm_idpall), lot and serial
CREATE TABLE movmag (
  codditt TEXT NOT NULL,
  mm_tipork TEXT NOT NULL,
  mm_anno INTEGER NOT NULL,
  mm_serie TEXT NOT NULL,
  mm_numdoc INTEGER NOT NULL,
  mm_riga INTEGER NOT NULL,
  mm_codart TEXT,
  mm_unmis TEXT,
  mm_ump TEXT DEFAULT '',
  mm_colli DOUBLE DEFAULT 0,
  mm_quant DOUBLE DEFAULT 0,
  mm_fase INTEGER DEFAULT 0,
  mm_commeca INTEGER DEFAULT 0,
  mm_tctaglia TEXT DEFAULT '',
  mm_magaz INTEGER DEFAULT 0,
  mm_lotto INTEGER DEFAULT 0,
  mm_codalflot TEXT DEFAULT '',
  mm_datscadlot DATE,
  mm_matric TEXT DEFAULT '',
  mm_note TEXT DEFAULT '',
  mm_idpall TEXT DEFAULT '',
  PRIMARY KEY (codditt, mm_tipork, mm_anno, mm_serie, mm_numdoc, mm_riga)
);

-- receipt header: tp_stato A in use by tp_opnome, S suspended, C completed
CREATE TABLE testpac (
  codditt TEXT NOT NULL,
  tp_idpick INTEGER NOT NULL,
  tp_mxtipork TEXT,
  tp_mxanno INTEGER,
  tp_mxserie TEXT,
  tp_mxnumdoc INTEGER,
  tp_datdoc DATE,
  tp_conto INTEGER,
  tp_opnome TEXT,
  tp_stato TEXT DEFAULT 'A',
  tp_datini DATE,
  tp_datfin DATE,
  PRIMARY KEY (codditt, tp_idpick)
);

-- receipt rows: mp_riga row of the receipt, mp_mxriga row of the document (0 for an added article)
CREATE TABLE movpic (
  codditt TEXT NOT NULL,
  mp_idpick INTEGER NOT NULL,
  mp_riga INTEGER NOT NULL,
  mp_mxriga INTEGER DEFAULT 0,
  mp_mxtipork TEXT,
  mp_mxanno INTEGER,
  mp_mxserie TEXT,
  mp_mxnumdoc INTEGER,
  mp_idpall TEXT DEFAULT '',
  mp_codart TEXT,
  mp_unmis TEXT,
  mp_ump TEXT DEFAULT '',
  mp_colli DOUBLE DEFAULT 0,
  mp_quant DOUBLE DEFAULT 0,
  mp_colliriscr DOUBLE DEFAULT 0,
  mp_quantriscr DOUBLE DEFAULT 0,
  mp_flcompl TEXT DEFAULT 'N',
  mp_fase INTEGER DEFAULT 0,
  mp_commeca INTEGER DEFAULT 0,
  mp_tctaglia TEXT DEFAULT '',
  mp_lotto INTEGER DEFAULT 0,
  mp_codalflot TEXT DEFAULT '',
  mp_datscadlot DATE,
  mp_matric TEXT DEFAULT '',
  mp_note TEXT DEFAULT '',
  mp_ubicaz TEXT DEFAULT '',
  mp_magaz INTEGER DEFAULT 0,
  PRIMARY KEY (codditt, mp_idpick, mp_riga)
);

-- lots of an article: number, code, expiry
CREATE TABLE analotti (
  codditt TEXT NOT NULL,
  alo_codart TEXT NOT NULL,
  alo_lotto INTEGER NOT NULL,
  alo_lottox TEXT,
  alo_dtscad DATE,
  PRIMARY KEY (codditt, alo_codart, alo_lotto)
);

-- locations of a warehouse, ub_padre the parent location
CREATE TABLE ubicaz (
  codditt TEXT NOT NULL,
  ub_magaz INTEGER NOT NULL,
  ub_ubicaz TEXT NOT NULL,
  ub_descr TEXT,
  ub_padre TEXT DEFAULT '',
  PRIMARY KEY (codditt, ub_magaz, ub_ubicaz)
);

-- stock by location
CREATE TABLE giacubic (
  codditt TEXT NOT NULL,
  gu_magaz INTEGER NOT NULL,
  gu_ubicaz TEXT NOT NULL,
  gu_codart TEXT NOT NULL,
  gu_fase INTEGER NOT NULL,
  gu_codalflot TEXT NOT NULL,
  gu_commeca INTEGER NOT NULL,
  gu_quant DOUBLE DEFAULT 0,
  PRIMARY KEY (codditt, gu_magaz, gu_ubicaz, gu_codart, gu_fase, gu_codalflot, gu_commeca)
);

-- article labels to print, one row a label, by print instance
CREATE TABLE ttstmats (
  codditt TEXT NOT NULL,
  instid INTEGER NOT NULL,
  ts_riga INTEGER NOT NULL,
  ts_codart TEXT,
  ts_descr TEXT,
  ts_idpall TEXT,
  ts_codalflot TEXT,
  ts_datscad DATE,
  ts_matric TEXT,
  ts_fase INTEGER,
  ts_tctaglia TEXT,
  ts_unmis TEXT,
  ts_quant DOUBLE,
  PRIMARY KEY (codditt, instid, ts_riga)
);

-- last instance id given for each staging table (ttstmats), shared by all programs on the database
CREATE TABLE tblinstid (
  ti_tabella TEXT NOT NULL PRIMARY KEY,
  ti_instid INTEGER NOT NULL
);
