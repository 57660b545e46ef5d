-- The tests' own admissions T01..T11 (patients P01..P11), with no reports.
DELETE FROM iv_particulate WHERE ip_no LIKE 'T%';
DELETE FROM ip_patient WHERE ip_no LIKE 'T%';
INSERT INTO ip_patient
SELECT 'T' || lpad(n::text, 2, '0'), 'P' || lpad(n::text, 2, '0'), 'Test Patient ' || n, 'F', current_date - interval '30 years',
       'Test Doctor', 'Test Ward', 'Test Room Type', 'Test Room', 'TB' || n, 'TBC' || n, '2026-12-01 08:00'
FROM generate_series(1, 11) AS n;
