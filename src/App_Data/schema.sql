-- The pharmacy store's tables behind the Common Transaction Search page (PostgreSQL).

-- The hospital's decimals: of amounts, of quantities, of rates.
CREATE TABLE hospital (
    ho_code varchar(10) PRIMARY KEY,
    hon_amountdecimal int NOT NULL DEFAULT 2,
    hon_decimal int NOT NULL DEFAULT 2,
    hon_inventorydecimal int NOT NULL DEFAULT 2
);

-- The hospital's units: store counters and the units that request from them. ouc_apprv 'Y': the
-- unit's requests are issued as approved (srn_supqty), else as requested (srn_qty).
CREATE TABLE org_unit (
    ou_code varchar(10) PRIMARY KEY,
    ouc_desc varchar(100) NOT NULL,
    ouc_apprv char(1) NOT NULL DEFAULT 'N'
);

CREATE TABLE tax (
    tx_code varchar(10) PRIMARY KEY,
    txc_desc varchar(50) NOT NULL,
    txc_status char(1) NOT NULL DEFAULT 'Y'
);

CREATE TABLE supplier (
    suc_code varchar(10) PRIMARY KEY,
    suc_name varchar(100) NOT NULL
);

CREATE TABLE item (
    it_code varchar(20) PRIMARY KEY,
    itc_desc varchar(200) NOT NULL,
    itc_alias varchar(20),
    unc_alias varchar(20),
    itc_purtype varchar(10),
    itc_fretype varchar(10),
    mfc_desc varchar(100),
    mcc_alias varchar(20),
    mcc_batchrqd char(1) NOT NULL DEFAULT 'Y',
    tx_code varchar(10) REFERENCES tax,
    itn_strip numeric NOT NULL DEFAULT 1,
    itn_pack numeric NOT NULL DEFAULT 1
);

-- A unit's stock by batch; a store counter's items are those it stocks.
CREATE TABLE stock (
    ou_code varchar(10) NOT NULL REFERENCES org_unit,
    it_code varchar(20) NOT NULL REFERENCES item,
    itc_batchno varchar(30) NOT NULL,
    itd_expdate date,
    itn_qoh numeric NOT NULL DEFAULT 0,
    PRIMARY KEY (ou_code, it_code, itc_batchno)
);

-- A store counter's purchase orders (PO), temporary GRNs (TmpGRN) and GRNs, numbered po_no.
CREATE TABLE purchase (
    puc_slno serial PRIMARY KEY,
    puc_type varchar(6) NOT NULL CHECK (puc_type IN ('PO', 'TmpGRN', 'GRN')),
    stc_code varchar(10) NOT NULL REFERENCES org_unit,
    po_no varchar(20) NOT NULL,
    pod_date date NOT NULL,
    pod_validupto date,
    suc_code varchar(10) NOT NULL REFERENCES supplier,
    poc_close char(1) NOT NULL DEFAULT 'N',
    grc_cancel char(1) NOT NULL DEFAULT 'N',
    puc_billno varchar(30),
    pud_billdate date,
    grc_status varchar(10) NOT NULL DEFAULT 'Editable'
);

-- Their lines. A receipt's line (TmpGRN, GRN) has a kind (pdc_type) and names the document it receives: its type
-- (pdc_doctype: PO or TmpGRN), number (pdc_docno) and date (pdd_docdt).
CREATE TABLE purchase_line (
    pdn_slno serial PRIMARY KEY,
    puc_slno int NOT NULL REFERENCES purchase,
    it_code varchar(20) NOT NULL REFERENCES item,
    pdc_type varchar(10),
    pdc_docno varchar(20),
    pdc_doctype varchar(6),
    pdd_docdt date,
    itc_batchno varchar(30),
    itd_expdate date,
    pdn_barcode varchar(30),
    pdn_qty numeric NOT NULL DEFAULT 0,
    pdn_free numeric NOT NULL DEFAULT 0,
    pdn_rate numeric NOT NULL DEFAULT 0,
    pdn_taxamt numeric NOT NULL DEFAULT 0,
    pdn_disamt numeric NOT NULL DEFAULT 0,
    itn_mrp numeric NOT NULL DEFAULT 0
);

-- Each line with what is still to receive: ordered less what the counter's receipts that are not
-- cancelled received of that item against that document.
CREATE VIEW purchase_line_pending AS
SELECT l.*, l.pdn_qty - coalesce(r.qty, 0) AS pendqty, l.pdn_free - coalesce(r.free, 0) AS pendfree
FROM purchase_line l
JOIN purchase p ON p.puc_slno = l.puc_slno
LEFT JOIN LATERAL (
    SELECT sum(rl.pdn_qty) AS qty, sum(rl.pdn_free) AS free
    FROM purchase_line rl JOIN purchase rp ON rp.puc_slno = rl.puc_slno
    WHERE rp.stc_code = p.stc_code AND rp.grc_cancel = 'N' AND rl.pdc_doctype = p.puc_type
      AND rl.pdc_docno = p.po_no AND rl.it_code = l.it_code
) r ON true;

-- A store counter's quotations from suppliers, and their items.
CREATE TABLE quotation (
    quc_slno serial PRIMARY KEY,
    stc_code varchar(10) NOT NULL REFERENCES org_unit,
    qu_no varchar(20) NOT NULL,
    qud_date date NOT NULL,
    qud_expiry date,
    suc_code varchar(10) NOT NULL REFERENCES supplier
);

-- qtytype, freetype: B box, P pack, N number.
CREATE TABLE quotation_line (
    qun_slno serial PRIMARY KEY,
    quc_slno int NOT NULL REFERENCES quotation,
    it_code varchar(20) NOT NULL REFERENCES item,
    qtytype char(1),
    qun_qty numeric NOT NULL DEFAULT 0,
    freetype char(1),
    qun_freeqty numeric NOT NULL DEFAULT 0,
    qun_rate numeric NOT NULL DEFAULT 0,
    qun_mrp numeric NOT NULL DEFAULT 0,
    tx_code varchar(10) REFERENCES tax,
    qun_taxamt numeric NOT NULL DEFAULT 0,
    qun_disper numeric NOT NULL DEFAULT 0
);

-- Requests (indents) of a unit (ou_code) to a store counter (stc_code), and their items.
CREATE TABLE store_request (
    src_slno serial PRIMARY KEY,
    sr_no varchar(20) NOT NULL,
    stc_code varchar(10) NOT NULL REFERENCES org_unit,
    ou_code varchar(10) NOT NULL REFERENCES org_unit,
    typ varchar(20) NOT NULL,
    srd_date date NOT NULL,
    secdate date NOT NULL,
    src_request varchar(100) NOT NULL
);

-- src_uomtype: B box, S pack, N number; srn_uomqty in that unit, srn_qty in numbers.
CREATE TABLE store_request_line (
    srn_slno serial PRIMARY KEY,
    src_slno int NOT NULL REFERENCES store_request,
    it_code varchar(20) NOT NULL REFERENCES item,
    src_uomtype char(1),
    srn_uomqty numeric NOT NULL DEFAULT 0,
    srn_qty numeric NOT NULL DEFAULT 0,
    srn_supqty numeric NOT NULL DEFAULT 0,
    iss_qty numeric NOT NULL DEFAULT 0
);
