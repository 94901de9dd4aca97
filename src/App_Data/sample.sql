-- Sample data for two hospitals; every date is relative to the current year.
INSERT INTO users (us_code, usc_name, ho_code) VALUES
    (1, 'Anna Joseph', 'H001'),
    (2, 'Rahul Menon', 'H001'),
    (3, 'Mary Thomas', 'H002');

INSERT INTO blood_stock (bs_stocked_date, ho_code)
SELECT make_date(extract(year FROM now())::integer + s.year_offset, s.month, s.day), s.ho_code
FROM (VALUES (0, 3, 5, 'H001'), (0, 3, 20, 'H001'), (-1, 12, 10, 'H001'), (-3, 6, 1, 'H001'),
             (0, 5, 8, 'H002')) AS s (year_offset, month, day, ho_code);

INSERT INTO monthly_input (cmn_month, cmn_year, cmd_date, us_code, ho_code)
SELECT s.month, extract(year FROM now())::integer + s.year_offset,
       make_date(extract(year FROM now())::integer + s.year_offset, s.month, 1) + s.created_after, s.us_code, s.ho_code
FROM (VALUES (3, 0, interval '32 days', 1, 'H001'), (3, -1, interval '33 days', 2, 'H001'),
             (11, -1, interval '35 days', 1, 'H001'), (3, 0, interval '34 days', 3, 'H002')) AS s (month, year_offset, created_after, us_code, ho_code)
ORDER BY s.ho_code, s.year_offset DESC, s.month;
