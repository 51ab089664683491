-- The tests' data: the documents of store counter TC1, and one of TC2 that TC1 must not see.
INSERT INTO hospital VALUES ('H1', 2, 3, 4);
INSERT INTO org_unit VALUES ('TC1', 'Test Store', 'N'), ('TC2', 'Other Store', 'N'), ('W1', 'Ward One', 'Y'), ('W2', 'Ward Two', 'N');
INSERT INTO tax VALUES ('T5', 'GST 5%', 'Y');
INSERT INTO supplier VALUES ('S1', 'acme pharma'), ('S2', 'zenith traders');
INSERT INTO item (it_code, itc_desc, itc_alias, unc_alias, itc_purtype, itc_fretype, mfc_desc, mcc_alias, tx_code) VALUES
    ('P001', 'PARACETAMOL 500', 'PCM', 'TAB', 'Box', 'Box', 'Cipla', 'PCM', 'T5'),
    ('A002', 'AMOXICILLIN 250', 'AMX', 'CAP', 'Box', 'Box', 'Sun', 'AMX', 'T5'),
    ('C003', 'CETIRIZINE 10', 'CTZ', 'TAB', 'Box', 'Box', 'Cipla', 'CTZ', 'T5');
INSERT INTO stock VALUES ('TC1', 'P001', 'B1', '2027-12-31', 100), ('TC1', 'P001', 'B2', '2028-06-30', 50),
    ('TC1', 'A002', 'B9', '2027-01-31', 10), ('W1', 'P001', 'W1', NULL, 5);

-- Purchase orders: 101 partly received, 102 fully received, 103 closed; 104 is TC2's.
INSERT INTO purchase (puc_slno, puc_type, stc_code, po_no, pod_date, pod_validupto, suc_code, poc_close) VALUES
    (101, 'PO', 'TC1', '000101', '2026-11-02', '2026-12-31', 'S1', 'N'),
    (102, 'PO', 'TC1', '000102', '2026-11-03', NULL, 'S2', 'N'),
    (103, 'PO', 'TC1', '000103', '2026-11-04', NULL, 'S1', 'Y'),
    (104, 'PO', 'TC2', '000101', '2026-11-02', NULL, 'S2', 'N');
INSERT INTO purchase_line (puc_slno, it_code, pdn_qty, pdn_free, pdn_rate, pdn_taxamt) VALUES
    (101, 'P001', 100, 10, 2.5, 12.5), (101, 'A002', 20, 0, 10, 10), (102, 'C003', 30, 0, 1, 0),
    (103, 'P001', 10, 0, 2.5, 0), (104, 'P001', 7, 0, 1, 0);

-- Receipts: GRNs 201 (of 101), 202 (all of 102), 203 (of 103) and temporary GRN 301 (of 101).
INSERT INTO purchase (puc_slno, puc_type, stc_code, po_no, pod_date, suc_code, puc_billno, pud_billdate) VALUES
    (201, 'GRN', 'TC1', '000201', '2026-11-10', 'S1', 'INV-9', '2026-11-09'),
    (202, 'GRN', 'TC1', '000202', '2026-11-11', 'S2', 'INV-10', '2026-11-11'),
    (203, 'GRN', 'TC1', '000203', '2026-11-13', 'S1', 'INV-11', '2026-11-13'),
    (301, 'TmpGRN', 'TC1', '000301', '2026-11-12', 'S1', NULL, NULL);
INSERT INTO purchase_line (puc_slno, it_code, pdc_type, pdc_docno, pdc_doctype, pdd_docdt, itc_batchno, itd_expdate, pdn_qty, pdn_free, pdn_rate, pdn_taxamt, itn_mrp) VALUES
    (201, 'P001', 'PO', '000101', 'PO', '2026-11-02', 'B1', '2027-12-31', 60, 5, 2.5, 7.5, 4),
    (202, 'C003', 'PO', '000102', 'PO', '2026-11-03', 'C1', '2027-05-31', 30, 0, 1, 0, 2),
    (203, 'P001', 'PO', '000103', 'PO', '2026-11-04', 'B2', '2028-06-30', 4, 0, 2.5, 0, 4),
    (301, 'A002', 'PO', '000101', 'PO', '2026-11-02', 'B9', '2027-01-31', 5, 0, 10, 0, 12);

INSERT INTO quotation VALUES (401, 'TC1', '000401', '2026-11-05', '2026-12-05', 'S1');
INSERT INTO quotation_line (quc_slno, it_code, qtytype, qun_qty, freetype, qun_freeqty, qun_rate, qun_mrp, tx_code, qun_taxamt, qun_disper) VALUES
    (401, 'P001', 'B', 10, 'B', 1, 2.25, 4.5, 'T5', 1.125, 10);

-- Requests: 501 of W1 (issued as approved) still to issue, 502 of W2 fully issued.
INSERT INTO store_request VALUES (501, '000501', 'TC1', 'W1', 'Indent', '2026-11-06', '2026-11-08', 'nurse joy'),
    (502, '000502', 'TC1', 'W2', 'Indent', '2026-11-07', '2026-11-09', 'nurse ray');
INSERT INTO store_request_line (src_slno, it_code, src_uomtype, srn_uomqty, srn_qty, srn_supqty, iss_qty) VALUES
    (501, 'P001', 'B', 2, 20, 15, 5), (502, 'A002', 'N', 4, 4, 0, 4);
