-- Stand-in for Northwind.mdb (an Access database, which can't be made here): the tables Orders
-- and [Order Details] with Northwind's columns and a few of its orders, as a SQLite script.
CREATE TABLE Orders (
    OrderID INT PRIMARY KEY,
    CustomerID NVARCHAR(5),
    EmployeeID INT,
    OrderDate DATETIME,
    RequiredDate DATETIME,
    ShippedDate DATETIME,
    ShipVia INT,
    Freight CURRENCY,
    ShipName NVARCHAR(40),
    ShipAddress NVARCHAR(60),
    ShipCity NVARCHAR(15),
    ShipRegion NVARCHAR(15),
    ShipPostalCode NVARCHAR(10),
    ShipCountry NVARCHAR(15)
);
CREATE TABLE [Order Details] (
    OrderID INT,
    ProductID INT,
    UnitPrice CURRENCY,
    Quantity SMALLINT,
    Discount REAL,
    PRIMARY KEY (OrderID, ProductID)
);
INSERT INTO Orders VALUES (10248, 'VINET', 5, '1996-07-04', '1996-08-01', '1996-07-16', 3, 32.38, 'Vins et alcools Chevalier', '59 rue de l''Abbaye', 'Reims', NULL, '51100', 'France');
INSERT INTO Orders VALUES (10249, 'TOMSP', 6, '1996-07-05', '1996-08-16', '1996-07-10', 1, 11.61, 'Toms Spezialitäten', 'Luisenstr. 48', 'Münster', NULL, '44087', 'Germany');
INSERT INTO Orders VALUES (10250, 'HANAR', 4, '1996-07-08', '1996-08-05', '1996-07-12', 2, 65.83, 'Hanari Carnes', 'Rua do Paço, 67', 'Rio de Janeiro', 'RJ', '05454-876', 'Brazil');
INSERT INTO Orders VALUES (10251, 'VICTE', 3, '1996-07-08', '1996-08-05', '1996-07-15', 1, 41.34, 'Victuailles en stock', '2, rue du Commerce', 'Lyon', NULL, '69004', 'France');
INSERT INTO [Order Details] VALUES (10248, 11, 14.00, 12, 0);
INSERT INTO [Order Details] VALUES (10248, 42, 9.80, 10, 0);
INSERT INTO [Order Details] VALUES (10248, 72, 34.80, 5, 0);
INSERT INTO [Order Details] VALUES (10249, 14, 18.60, 9, 0);
INSERT INTO [Order Details] VALUES (10249, 51, 42.40, 40, 0);
INSERT INTO [Order Details] VALUES (10250, 41, 7.70, 10, 0);
INSERT INTO [Order Details] VALUES (10250, 51, 42.40, 35, 0.15);
INSERT INTO [Order Details] VALUES (10250, 65, 16.80, 15, 0.15);
INSERT INTO [Order Details] VALUES (10251, 22, 16.80, 6, 0.05);
INSERT INTO [Order Details] VALUES (10251, 57, 15.60, 15, 0.05);
