-- Stand-in for the maker's online store: agencies, each agency's online lists, its weather
-- location codes with their city, forum posts, product registrations (no rows: no key is ever
-- accepted). Make the SQLite file the program opens (app setting
-- OnlineDbPath, "online.db" beside the program) with:
--   sqlite3 src/bin/Release/online.db < stubs/online/online.sql
CREATE TABLE Agencies (Agency_ID TEXT PRIMARY KEY, Agency_Name TEXT);
CREATE TABLE OnlineLists (List_ID INTEGER PRIMARY KEY AUTOINCREMENT, Agency_ID TEXT, List_Name TEXT, List_Item TEXT);
CREATE TABLE WeatherCodes (Code_ID INTEGER PRIMARY KEY AUTOINCREMENT, Agency_ID TEXT, Code TEXT, City TEXT);
CREATE TABLE ForumPosts (Post_ID INTEGER PRIMARY KEY AUTOINCREMENT, Agency_ID TEXT, User_Name TEXT, Post_Date DATETIME, Post_Text TEXT);
CREATE TABLE Registrations (Reg_Key TEXT PRIMARY KEY, Agency_ID TEXT);
INSERT INTO Agencies VALUES ('AG1001', 'My Agency'), ('AG1002', 'County Sheriff K9 Unit');
INSERT INTO OnlineLists (Agency_ID, List_Name, List_Item) VALUES
  ('AG1001', 'Training Type', 'Narcotics detection'), ('AG1001', 'Training Type', 'Tracking'),
  ('AG1001', 'Training Type', 'Building search'), ('AG1001', 'Deployment Type', 'Vehicle sniff'),
  ('AG1001', 'Deployment Type', 'Area search'), ('AG1001', 'Location', 'North precinct'),
  ('AG1001', 'Location', 'Training field'), ('AG1001', 'Certification Type', 'Patrol'),
  ('AG1002', 'Training Type', 'Article search');
INSERT INTO WeatherCodes (Agency_ID, Code, City) VALUES
  ('AG1001', '2379574', 'Chicago'), ('AG1001', '2442047', 'Los Angeles'), ('AG1002', '2357536', 'Austin');
INSERT INTO ForumPosts (Agency_ID, User_Name, Post_Date, Post_Text) VALUES
  ('AG1001', 'admin', '2026-01-05 08:30:00', 'Welcome to the agency forum.'),
  ('AG1001', 'jsmith', '2026-02-10 17:45:00', 'New tracking lists are online.'),
  ('AG1002', 'deputy', '2026-02-11 09:00:00', 'Another agency''s post.');
