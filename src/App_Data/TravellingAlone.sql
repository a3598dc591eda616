CREATE TABLE profile (traveller_name TEXT PRIMARY KEY, first_name TEXT, last_name TEXT, nationality TEXT, short_description TEXT, picture TEXT);
CREATE TABLE experiences (id INTEGER PRIMARY KEY, traveller_name TEXT, title TEXT, text TEXT, tag TEXT);
CREATE TABLE guides (id INTEGER PRIMARY KEY, traveller_name TEXT, title TEXT, text TEXT, tag TEXT);
CREATE TABLE tips (id INTEGER PRIMARY KEY, traveller_name TEXT, title TEXT, text TEXT, tag TEXT);
CREATE TABLE warnings (id INTEGER PRIMARY KEY, traveller_name TEXT, title TEXT, text TEXT, tag TEXT);

INSERT INTO profile VALUES ('anna', 'Anna', 'Berg', 'Swedish', 'Walks alone across Europe.', NULL),
    ('tom', 'Tom', 'Reyes', 'Chilean', 'Buses and hostels in South America.', NULL);
INSERT INTO experiences (traveller_name, title, text, tag) VALUES
    ('anna', 'Night train to Vienna', 'A quiet couchette and a sunrise over the Danube.', 'Austria'),
    ('tom', 'Alone in Valparaiso', 'The funiculars are the best way to meet people.', 'Chile'),
    ('anna', 'Lake Bled in winter', 'Few tourists, cold air and the island church.', 'Slovenia');
INSERT INTO guides (traveller_name, title, text, tag) VALUES
    ('tom', 'Santiago in three days', 'Markets, hills and museums on foot.', 'Chile'),
    ('anna', 'Vienna on a budget', 'Free concerts and cheap cafes.', 'Austria');
INSERT INTO tips (traveller_name, title, text, tag) VALUES
    ('anna', 'Pack light', 'One bag that fits under a train seat.', 'Packing'),
    ('tom', 'Learn ten words', 'Greetings open doors everywhere.', 'Language');
INSERT INTO warnings (traveller_name, title, text, tag) VALUES
    ('tom', 'Night buses', 'Keep your bag on your lap.', 'Chile'),
    ('anna', 'Fake taxis', 'Take only licensed taxis from the station.', 'Austria');
