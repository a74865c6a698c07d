-- Stand-in data: a few departments and doctors for two hospitals (H1, H2). The real masters are kept by
-- other parts of the hospital system; this file only fills them so the page has something to pick.
INSERT INTO NS_DEPARTMENT (DEPT_ID, HO_CODE, DEPT_NAME) VALUES
    ('D1', 'H1', 'Cardiology'),
    ('D2', 'H1', 'Orthopaedics'),
    ('D3', 'H1', 'General Medicine'),
    ('D4', 'H2', 'Cardiac Surgery')
ON CONFLICT DO NOTHING;

INSERT INTO NS_DOCTOR (DO_CODE, HO_CODE, DOC_NAME, CONTACT_NO) VALUES
    ('DR1', 'H1', 'Anil Kumar', '9847000001'),
    ('DR2', 'H1', 'Beena Thomas', '9847000002'),
    ('DR3', 'H1', 'Charles Mathew', NULL),
    ('DR4', 'H1', 'Deepa Menon', '9847000004'),
    ('DR5', 'H2', 'Anita Varghese', '9847000005')
ON CONFLICT DO NOTHING;
