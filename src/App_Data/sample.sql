-- Sample data: a few categories and items, and stock for store counter 1.
INSERT INTO medcategory (medcatcode, medcatdesc) VALUES
    ('TAB', 'Tablets'), ('SYR', 'Syrups'), ('INJ', 'Injections')
ON CONFLICT DO NOTHING;

INSERT INTO item (it_code, itc_desc, medcatcode, itn_pack, itn_strip) VALUES
    (1001, 'Paracetamol 500 mg', 'TAB', 10, 10),
    (1002, 'Amoxicillin 250 mg', 'TAB', 10, 6),
    (1003, 'Cough Syrup 100 ml', 'SYR', 1, 1),
    (1004, 'Ceftriaxone 1 g', 'INJ', 1, 1)
ON CONFLICT DO NOTHING;

INSERT INTO storestock (storecounter, it_code, qty, minstock, maxstock, minrol, medrol, maxrol) VALUES
    ('1', 1001, 250, 50, 500, 100, 200, 300),
    ('1', 1002, 120, 0, 0, 0, 0, 0),
    ('1', 1003, 40, 10, 100, 20, 40, 60)
ON CONFLICT DO NOTHING;
