-- database: JalmeLia
-- Tables the Windows Forms part reads through its string table (a.o, Classes.Strings): lookup lists of 덛
-- (Magazyny, Grupy, Cechy, Waluty, RachunkiBankowe, Kraje), articles (Artigos, Textos) and branch reports (Placowki, Raporty).
CREATE TABLE Magazyny (Id int, Nazwa nvarchar(100));
INSERT INTO Magazyny VALUES (1, 'Magazyn główny');
INSERT INTO Magazyny VALUES (2, 'Magazyn zewnętrzny');
CREATE TABLE Grupy (Id int, Nazwa nvarchar(100));
INSERT INTO Grupy VALUES (1, 'Stali klienci');
INSERT INTO Grupy VALUES (2, 'Hurtownie');
CREATE TABLE Cechy (Id int, Nazwa nvarchar(100));
INSERT INTO Cechy VALUES (1, 'VIP');
INSERT INTO Cechy VALUES (2, 'Nie wysyłać SMS');
CREATE TABLE Waluty (Id int, Symbol nvarchar(10));
INSERT INTO Waluty VALUES (1, 'PLN');
INSERT INTO Waluty VALUES (2, 'EUR');
CREATE TABLE RachunkiBankowe (Id int, Numer nvarchar(40));
INSERT INTO RachunkiBankowe VALUES (1, '12 1020 1026 0000 0102 0304 0506');
CREATE TABLE Kraje (Kod nvarchar(2), Nazwa nvarchar(100));
INSERT INTO Kraje VALUES ('PL', 'Polska');
INSERT INTO Kraje VALUES ('DE', 'Niemcy');
EXEC sp_addextendedproperty 'MS_Description', 'Magazyny firmy', 'SCHEMA', 'dbo', 'TABLE', 'Magazyny';
EXEC sp_addextendedproperty 'Ukryta', '1', 'SCHEMA', 'dbo', 'TABLE', 'RachunkiBankowe';
CREATE TABLE Artigos (Id int, Codigo int, Nome nvarchar(200), Preco float, Stock float, Nota nvarchar(200), Categoria int, Ligado int, TextoLigado nvarchar(400), Tipo nvarchar(10), CEST int, IVA float, Grupo int, Variante int, Lote nvarchar(40), LoteOrigem nvarchar(40), Validade nvarchar(20), Ativo int);
INSERT INTO Artigos VALUES (1, 100, 'Papier A4', 19.9, 12, '', 1, 2, '', 'P', 1, 23, 0, 0, 'L1', '', '2027-06-30', 1);
INSERT INTO Artigos VALUES (2, 101, 'Toner', 250, 0, '', 2, 1, '', 'P', 2, 23, 1, 0, 'L2', '', '2028-01-31', 1);
CREATE TABLE Textos (Id INTEGER PRIMARY KEY, Codigo int, Texto nvarchar(400), Variante int);
INSERT INTO Textos (Codigo, Texto, Variante) VALUES (100, 'Ryza 500 arkuszy', 0);
CREATE TABLE Placowki (Id int, Kod nvarchar(20), Nazwa nvarchar(100), Typ nvarchar(20));
INSERT INTO Placowki VALUES (1, 'S01', 'Stacja Centrum', 'Stacja');
CREATE TABLE Raporty (PlacowkaId int, Kod nvarchar(20), Nazwa nvarchar(100), Typ nvarchar(20), Paliwo float, Sprzedaz float, DataRaportu nvarchar(20), Kasjer nvarchar(100), Przekroczenie float);
INSERT INTO Raporty VALUES (1, 'S01', 'Stacja Centrum', 'Stacja', 1200, 300, '2026-12-01 08:00:00', 'Jan Kowalski', 0);
INSERT INTO Raporty VALUES (1, 'S01', 'Stacja Centrum', 'Stacja', 900, 450, '2026-12-02 08:00:00', 'Ewa Nowak', 50);
