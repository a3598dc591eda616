CREATE TABLE profile (traveller_name TEXT PRIMARY KEY, first_name TEXT, last_name TEXT, nationality TEXT, short_description TEXT, picture TEXT);
CREATE TABLE experiences (id INTEGER PRIMARY KEY, traveller_name TEXT, title TEXT, text TEXT, tag TEXT);
CREATE TABLE guides (id INTEGER PRIMARY KEY, traveller_name TEXT, title TEXT, text TEXT, tag TEXT);
CREATE TABLE tips (id INTEGER PRIMARY KEY, traveller_name TEXT, title TEXT, text TEXT, tag TEXT);
CREATE TABLE warnings (id INTEGER PRIMARY KEY, traveller_name TEXT, title TEXT, text TEXT, tag TEXT);

INSERT INTO profile VALUES ('anna', 'Anna', 'Berg', 'Swedish', 'Walks across Europe.', NULL), ('tom', 'Tom', 'Reyes', 'Chilean', 'Buses and hostels.', NULL);
INSERT INTO experiences (traveller_name, title, text, tag) VALUES ('anna', 'Night train to Vienna', 'Sunrise over the Danube.', 'Austria'),
    ('tom', 'Alone in Valparaiso', 'The funiculars are the best way to meet people.', 'Chile');
INSERT INTO guides (traveller_name, title, text, tag) VALUES ('tom', 'Santiago in three days', 'Markets and hills on foot.', 'Chile'),
    ('anna', 'Vienna on a budget', 'Free concerts and cheap cafes.', 'Austria');
INSERT INTO tips (traveller_name, title, text, tag) VALUES ('anna', 'Pack light', 'One bag that fits under a seat.', 'Packing'),
    ('tom', 'Learn ten words', 'Greetings open doors.', 'Language');
INSERT INTO warnings (traveller_name, title, text, tag) VALUES ('tom', 'Night buses', 'Keep your bag on your lap.', 'Chile'),
    ('anna', 'Fake taxis', 'Take only licensed taxis.', 'Austria');
