-- The SQL Server stand-in's database, loaded at its start: the AdventureWorksT table that the
-- reports read, with small made-up data. Three levels: 109 manages 140, 42 and 12, who manage others.
CREATE TABLE Employee (
    EmployeeID int NOT NULL PRIMARY KEY,
    ManagerID int NULL,
    Title nvarchar(50) NOT NULL,
    BirthDate datetime NOT NULL,
    FirstName nvarchar(50) NOT NULL,
    MiddleName nvarchar(50) NULL,
    LastName nvarchar(50) NOT NULL);

INSERT INTO Employee (EmployeeID, ManagerID, Title, BirthDate, FirstName, MiddleName, LastName) VALUES
    (109, NULL, 'Chief Executive Officer', '1961-04-12', 'Ada', 'M', 'Stone'),
    (140, 109, 'Chief Financial Officer', '1970-02-03', 'Omar', NULL, 'Reyes'),
    (42, 109, 'Vice President of Sales', '1966-09-21', 'Lena', 'K', 'Hart'),
    (12, 109, 'Vice President of Engineering', '1972-06-30', 'Ivo', NULL, 'Marsh'),
    (275, 42, 'Sales Representative', '1980-11-05', 'Rita', NULL, 'Blake'),
    (268, 42, 'Sales Representative', '1983-03-17', 'Tom', 'J', 'Keller'),
    (25, 12, 'Design Engineer', '1978-07-08', 'Nina', NULL, 'Cole'),
    (3, 12, 'Tool Designer', '1975-12-24', 'Paul', 'R', 'Young');
