-- database: JalmeLia
-- Tables the console runner reads: Firm (SQLsyntax.SelectWholeDB) and Documents (listing query in demo.sql).
-- SendLog is created by the runner itself (dbtest and send modes).
CREATE TABLE Firm (Name nvarchar(200), Person nvarchar(200), Phone nvarchar(50), Email nvarchar(200), ConfirmText nvarchar(400), NoResolveText nvarchar(400), ShowReport int, Report nvarchar(400), TotalReport nvarchar(400), ExpiryDate nvarchar(20));
INSERT INTO Firm VALUES ('Demo Firm', 'Anna Nowak', '600100200', 'office@demo.test', 'Please confirm the payment.', 'Please call us.', 1, 'Open items listed below.', 'All open items.', '2030-01-01');
CREATE TABLE Documents (Id int, GroupId int, Number nvarchar(50), Email nvarchar(200), Phone nvarchar(50), Copy nvarchar(200), DueDate nvarchar(20), Delay int, Code int, Amount float, Amount2 float, Currency nvarchar(10));
INSERT INTO Documents VALUES (1, 10, 'INV-1', 'buyer1@demo.test', '600100201', '', '2026-12-10', 0, 1, 120.5, 1.5, 'PLN');
INSERT INTO Documents VALUES (2, 10, 'INV-2', 'buyer1@demo.test', '600100201', '', '2026-12-30', 0, 2, 80, 2.5, 'EUR');
INSERT INTO Documents VALUES (3, 20, 'INV-3', 'buyer2@demo.test', '600100202', 'boss@demo.test', '2026-11-01', 0, 3, 300, 4, 'PLN');
INSERT INTO Documents VALUES (4, 30, 'INV-4', NULL, '12', NULL, '2026-12-01', 0, 4, 10, 1, 'PLN');
