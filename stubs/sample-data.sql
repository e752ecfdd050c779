-- Sample masters for trying the page (the start loads them into an empty database; tests make their own):
-- one hospital, two outlets, medicines with batches in stock, one approved damage request.
INSERT INTO HOSPITAL (MH_CODE, HOSPITALDECIMAL) VALUES ('MH01', 2);
INSERT INTO OUTLET (OU_CODE, OUC_DESC) VALUES ('OU01', 'Main Pharmacy'), ('OU02', 'Ward Store');
INSERT INTO ITEM (IT_CODE, ITC_DESC, ITC_MRPTYPE) VALUES
    ('IT001', 'Paracetamol 500mg Tablet', 'Y'),
    ('IT002', 'Amoxicillin 250mg Capsule', 'Y'),
    ('IT003', 'Normal Saline 500ml', 'N'),
    ('IT004', 'Insulin Regular 10ml Vial', 'Y');
INSERT INTO ITEM_STOCK (OU_CODE, IT_CODE, ITC_BATCHNO, ITD_EXPDATE, ITN_PRATE, ITN_STOCK) VALUES
    ('OU01', 'IT001', 'PCM2401', '2027-06-30', 1.25, 500),
    ('OU01', 'IT001', 'PCM2405', '2027-11-30', 1.30, 200),
    ('OU01', 'IT002', 'AMX2402', '2027-03-31', 3.40, 150),
    ('OU01', 'IT003', 'NS2410', '2028-01-31', 22.50, 60),
    ('OU02', 'IT004', 'INS2403', '2027-02-28', 145.00, 20),
    ('OU02', 'IT001', 'PCM2401', '2027-06-30', 1.25, 100);
INSERT INTO DAMAGE_REQUEST (DRC_SLNO, OU_CODE, DRC_DESCRIPTION, DRN_AMOUNT, DRC_STATUS) VALUES
    (1, 'OU01', 'Broken in transit', 60.00, 'A');
INSERT INTO DAMAGE_REQUEST_DETAIL (DRC_SLNO, DRN_ROWSLNO, IT_CODE, ITC_BATCHNO, DRN_QTY, DRN_AMOUNT) VALUES
    (1, 1, 'IT002', 'AMX2402', 10, 34.00),
    (1, 2, 'IT001', 'PCM2405', 20, 26.00);
SELECT setval(pg_get_serial_sequence('damage_request', 'drc_slno'), 1);
