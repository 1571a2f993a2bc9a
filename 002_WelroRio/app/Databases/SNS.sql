-- Databases\SNS.sdf: the program's data file, a SQLite database read through stubs/SqlServerCe.
-- The build turns this file into bin/Databases/SNS.sdf with the sqlite3 command line.
-- Grids pick columns by position, so the column order below is part of the schema (pN = position N).
-- Flags are BIT columns holding 1/0 (read back as Boolean). Names are case-insensitive keys (COLLATE NOCASE).
-- Columns the code reads without a NULL test are NOT NULL with a default; other text columns default to ''.

CREATE TABLE Settings (
  ID INT NOT NULL PRIMARY KEY,
  Name nvarchar(100), Email nvarchar(100), Telephone nvarchar(50), LastUpdate nvarchar(50), SessionCode nvarchar(100),
  WindowState INT, LaunchInstance BIT, LastSavePath nvarchar(260), LastOpenPath nvarchar(260),
  TreeExpand BIT, ShowAllVendors BIT, ShowView nvarchar(50), Borders BIT, Units INT, Skin nvarchar(50), Upgraded BIT,
  formMainX INT NULL, formMainY INT NULL, formMainWidth INT NULL, formMainHeight INT NULL,
  formHelpX INT NULL, formHelpY INT NULL, formHelpWidth INT NULL, formHelpHeight INT NULL
);
-- Empty paths stay NULL so that LoadSettings keeps the program folder as the open/save folder.
INSERT INTO Settings (ID, WindowState, LaunchInstance, TreeExpand, ShowAllVendors, ShowView, Borders, Units, Skin, Upgraded,
  formMainX, formMainY, formMainWidth, formMainHeight, formHelpX, formHelpY, formHelpWidth, formHelpHeight)
VALUES (0, 0, 0, 0, 1, 'Show All', 0, 0, 'Metropolis', 0, 200, 200, 1200, 800, 200, 200, 1200, 800);

CREATE TABLE Fabrics (
  Name nvarchar(255) NOT NULL PRIMARY KEY COLLATE NOCASE,      -- p0
  Construction nvarchar(100) NOT NULL DEFAULT '',               -- p1
  Direction nvarchar(100) DEFAULT '', LayoutType nvarchar(100) DEFAULT '', Fiber nvarchar(255) DEFAULT '',
  Description ntext DEFAULT '', Colors nvarchar(255) DEFAULT '', Source nvarchar(255) DEFAULT '', Date nvarchar(50) DEFAULT '',
  Storage nvarchar(255) DEFAULT '', HorzStretch nvarchar(50) DEFAULT '', VertStretch nvarchar(50) DEFAULT '',
  Width nvarchar(50) NOT NULL DEFAULT '',                       -- p12
  Weight nvarchar(50) DEFAULT '', TopSelvage nvarchar(255) DEFAULT '', BottomSelvage nvarchar(255) DEFAULT '',
  Quantity nvarchar(50) DEFAULT '', QtyLeft nvarchar(50) DEFAULT '', Price nvarchar(50) DEFAULT '', Care ntext DEFAULT '',
  Active BIT NOT NULL DEFAULT 1,                                -- p20
  ColorName nvarchar(255) DEFAULT '',                           -- p21 (hidden in the grid)
  QtyUnits nvarchar(50) DEFAULT '', Image1 nvarchar(255) DEFAULT '', Image2 nvarchar(255) DEFAULT '',
  Upgraded BIT DEFAULT 0,                                       -- p25 (hidden in the grid)
  ColorFamily NVARCHAR(100) NOT NULL DEFAULT 'All'              -- p26
);

CREATE TABLE Notions (
  Name nvarchar(255) NOT NULL PRIMARY KEY COLLATE NOCASE,      -- p0
  Construction nvarchar(100) NOT NULL DEFAULT '',               -- p1
  Description ntext DEFAULT '', Colors nvarchar(255) DEFAULT '', Source nvarchar(255) DEFAULT '', Date nvarchar(50) DEFAULT '',
  Storage nvarchar(255) DEFAULT '',
  Type nvarchar(100) NOT NULL DEFAULT '',                       -- p7
  Width nvarchar(50) DEFAULT '', NotionSize nvarchar(50) DEFAULT '', Weight nvarchar(50) DEFAULT '',
  Quantity nvarchar(50) DEFAULT '', QtyLeft nvarchar(50) DEFAULT '', Price nvarchar(50) DEFAULT '', Length nvarchar(50) DEFAULT '',
  Active BIT NOT NULL DEFAULT 1,                                -- p15
  QtyUnits nvarchar(50) DEFAULT '',
  ColorName nvarchar(255) DEFAULT '',                           -- p17 (hidden in the grid)
  Fibers nvarchar(255) DEFAULT '', Care ntext DEFAULT '', Image1 nvarchar(255) DEFAULT '', Image2 nvarchar(255) DEFAULT '',
  Upgraded BIT DEFAULT 0,                                       -- p22 (hidden in the grid)
  ColorFamily NVARCHAR(100) NOT NULL DEFAULT 'All'              -- p23
);

CREATE TABLE Embroidery (
  Name nvarchar(255) NOT NULL PRIMARY KEY COLLATE NOCASE,      -- p0
  Category nvarchar(100) NOT NULL DEFAULT '',                   -- p1
  Artist nvarchar(255) DEFAULT '',
  Company nvarchar(100) NOT NULL DEFAULT '',                    -- p3
  Description ntext DEFAULT '', Colors nvarchar(255) DEFAULT '', Dimensions nvarchar(100) DEFAULT '',
  StitchCount nvarchar(50) DEFAULT '', ColorStops nvarchar(50) DEFAULT '', Formats nvarchar(255) DEFAULT '',
  Source nvarchar(255) DEFAULT '',
  Price nvarchar(50) DEFAULT '',                                -- p11 (hidden in the grid)
  Notes ntext DEFAULT '',
  Active BIT NOT NULL DEFAULT 1,                                -- p13
  Image1 nvarchar(255) DEFAULT '',
  ColorName nvarchar(255) DEFAULT '',                           -- p15 (hidden in the grid)
  Image2 nvarchar(255) DEFAULT '',
  Upgraded BIT DEFAULT 0,                                       -- p17 (hidden in the grid)
  ColorFamily NVARCHAR(100) NOT NULL DEFAULT 'All'              -- p18
);

CREATE TABLE Equipment (
  Name nvarchar(255) NOT NULL PRIMARY KEY COLLATE NOCASE,      -- p0
  Storage nvarchar(255) DEFAULT '',
  Type nvarchar(100) NOT NULL DEFAULT '',                       -- p2
  Mfg nvarchar(255) DEFAULT '', Model nvarchar(255) DEFAULT '', Serial nvarchar(255) DEFAULT '', Description ntext DEFAULT '',
  Dimensions nvarchar(100) DEFAULT '', Accessories ntext DEFAULT '', Source nvarchar(255) DEFAULT '',
  Quantity nvarchar(50) DEFAULT '', QtyLeft nvarchar(50) DEFAULT '', Price nvarchar(50) DEFAULT '', Date nvarchar(50) DEFAULT '',
  Active BIT NOT NULL DEFAULT 1,                                -- p14
  Notes ntext DEFAULT '', Image1 nvarchar(255) DEFAULT '', Image2 nvarchar(255) DEFAULT '', Warranty nvarchar(100) DEFAULT '',
  Upgraded BIT DEFAULT 0                                        -- p19 (hidden in the grid)
);

CREATE TABLE Patterns (
  Name nvarchar(255) NOT NULL PRIMARY KEY COLLATE NOCASE,      -- p0
  Number nvarchar(100) DEFAULT '', SizeRange nvarchar(100) DEFAULT '', Description ntext DEFAULT '', Notes ntext DEFAULT '',
  Storage nvarchar(255) DEFAULT '', Zippers nvarchar(100) DEFAULT '', Buttons nvarchar(100) DEFAULT '',
  Snaps nvarchar(100) DEFAULT '', Hooks nvarchar(100) DEFAULT '', Fabrics ntext DEFAULT '',
  Width1 nvarchar(50) DEFAULT '', Qty1 nvarchar(50) DEFAULT '', Width2 nvarchar(50) DEFAULT '', Qty2 nvarchar(50) DEFAULT '',
  Company nvarchar(100) NOT NULL DEFAULT '',                    -- p15
  Image1 nvarchar(255) DEFAULT '', Image2 nvarchar(255) DEFAULT '', Source nvarchar(255) DEFAULT '',
  Category nvarchar(100) NOT NULL DEFAULT '',                   -- p19
  BodyType nvarchar(100) NOT NULL DEFAULT '',                   -- p20
  Active BIT NOT NULL DEFAULT 1,                                -- p21
  Image3 nvarchar(255) DEFAULT '', Image4 nvarchar(255) DEFAULT '',
  Upgraded BIT DEFAULT 0,                                       -- p24 (hidden in the grid)
  Notions ntext DEFAULT '', Price nvarchar(50) DEFAULT ''       -- p25, p26
);

-- Publications.
CREATE TABLE Books (
  Name nvarchar(255) NOT NULL PRIMARY KEY COLLATE NOCASE,      -- p0
  Name2 nvarchar(255) DEFAULT '',
  Authors nvarchar(255) NOT NULL DEFAULT '',                    -- p2
  Publisher nvarchar(255) NOT NULL DEFAULT '',                  -- p3
  Date nvarchar(50) DEFAULT '', Cost nvarchar(50) DEFAULT '', Storage nvarchar(255) DEFAULT '', Loaned nvarchar(255) DEFAULT '',
  Category nvarchar(100) NOT NULL DEFAULT '',                   -- p8
  Notes ntext DEFAULT '', Source nvarchar(255) DEFAULT '',
  Subject nvarchar(100) NOT NULL DEFAULT '',                    -- p11
  Active BIT NOT NULL DEFAULT 1,                                -- p12
  Upgraded BIT DEFAULT 0,                                       -- p13 (hidden in the grid)
  Description ntext DEFAULT '', ISBN nvarchar(50) DEFAULT '',
  Format nvarchar(100) NOT NULL DEFAULT '',                     -- p16
  Image1 nvarchar(255) DEFAULT '', Image2 nvarchar(255) DEFAULT '', Image3 nvarchar(255) DEFAULT '', Image4 nvarchar(255) DEFAULT '',
  RowIndex nvarchar(50) DEFAULT ''                              -- p21: hidden in the grid (its grdRowIndex), used by no code
);

CREATE TABLE Projects (
  Name nvarchar(255) NOT NULL PRIMARY KEY COLLATE NOCASE,      -- p0
  Start nvarchar(50) DEFAULT '', Finish nvarchar(50) DEFAULT '', Pattern nvarchar(255) DEFAULT '',
  ProjectSize nvarchar(100) DEFAULT '', Fabric1 nvarchar(255) DEFAULT '', Fabric2 nvarchar(255) DEFAULT '',
  Color nvarchar(100) DEFAULT '', Cost nvarchar(50) DEFAULT '', Inspiration ntext DEFAULT '', Notes ntext DEFAULT '',
  Active BIT NOT NULL DEFAULT 1,                                -- p11
  Image2 nvarchar(255) DEFAULT '', Image3 nvarchar(255) DEFAULT '', Image4 nvarchar(255) DEFAULT '',
  Embellishment ntext DEFAULT '', Description ntext DEFAULT '',
  Type nvarchar(100) NOT NULL DEFAULT '',                       -- p17
  Image1 nvarchar(255) DEFAULT '',                              -- p18
  Upgraded BIT DEFAULT 0                                        -- p19 (hidden in the grid)
);

-- Vendors. The grid shows p0, p13, p1-p6, p12, p7-p11.
CREATE TABLE Sources (
  Name nvarchar(255) NOT NULL PRIMARY KEY COLLATE NOCASE,      -- p0
  Contact nvarchar(255) DEFAULT '', Address1 nvarchar(255) DEFAULT '', Address2 nvarchar(255) DEFAULT '',
  City nvarchar(100) DEFAULT '', State nvarchar(100) DEFAULT '', ZipCode nvarchar(50) DEFAULT '',
  Telephone nvarchar(50) DEFAULT '', Fax nvarchar(50) DEFAULT '', Email nvarchar(255) DEFAULT '',
  Website nvarchar(255) DEFAULT '', Notes ntext DEFAULT '',
  Country nvarchar(100) DEFAULT '',                             -- p12
  Active BIT NOT NULL DEFAULT 1,                                -- p13
  Upgraded BIT DEFAULT 0                                        -- p14 (hidden in the grid)
);

-- Colours are ARGB integers (may be negative); the code reads Color<i>, Code<i>, Name<i> at positions i+2, i+12, i+22.
CREATE TABLE ColorPalettes (
  Name nvarchar(255) NOT NULL PRIMARY KEY COLLATE NOCASE, NumColors INT DEFAULT 0,
  Color0 INT, Color1 INT, Color2 INT, Color3 INT, Color4 INT, Color5 INT, Color6 INT, Color7 INT, Color8 INT, Color9 INT,
  Code0 nvarchar(100), Code1 nvarchar(100), Code2 nvarchar(100), Code3 nvarchar(100), Code4 nvarchar(100),
  Code5 nvarchar(100), Code6 nvarchar(100), Code7 nvarchar(100), Code8 nvarchar(100), Code9 nvarchar(100),
  Name0 nvarchar(100), Name1 nvarchar(100), Name2 nvarchar(100), Name3 nvarchar(100), Name4 nvarchar(100),
  Name5 nvarchar(100), Name6 nvarchar(100), Name7 nvarchar(100), Name8 nvarchar(100), Name9 nvarchar(100)
);

-- Print settings: one row ID 0 each; every flag says whether that field is printed (all printed by default).
CREATE TABLE FabricPrintSettings (
  ID INT NOT NULL PRIMARY KEY,
  Name BIT DEFAULT 1, Active BIT DEFAULT 1, Storage BIT DEFAULT 1, Construction BIT DEFAULT 1, LayoutType BIT DEFAULT 1,
  ColorFamily BIT DEFAULT 1, Direction BIT DEFAULT 1, Width BIT DEFAULT 1, Weight BIT DEFAULT 1, TopSelvage BIT DEFAULT 1,
  BottomSelvage BIT DEFAULT 1, HorzStretch BIT DEFAULT 1, VertStretch BIT DEFAULT 1, Description BIT DEFAULT 1,
  Colors BIT DEFAULT 1, Fiber BIT DEFAULT 1, Care BIT DEFAULT 1, Source BIT DEFAULT 1, QtyLeft BIT DEFAULT 1,
  Price BIT DEFAULT 1, Quantity BIT DEFAULT 1, QtyUnits BIT DEFAULT 1, Date BIT DEFAULT 1, ColorName BIT DEFAULT 1,
  Image1 BIT DEFAULT 1, Image2 BIT DEFAULT 1
);
CREATE TABLE NotionsPrintSettings (
  ID INT NOT NULL PRIMARY KEY,
  Name BIT DEFAULT 1, Active BIT DEFAULT 1, Construction BIT DEFAULT 1, Description BIT DEFAULT 1, Colors BIT DEFAULT 1,
  Storage BIT DEFAULT 1, ColorFamily BIT DEFAULT 1, Type BIT DEFAULT 1, Width BIT DEFAULT 1, Weight BIT DEFAULT 1,
  NotionSize BIT DEFAULT 1, Length BIT DEFAULT 1, Source BIT DEFAULT 1, QtyLeft BIT DEFAULT 1, Price BIT DEFAULT 1,
  Quantity BIT DEFAULT 1, QtyUnits BIT DEFAULT 1, Date BIT DEFAULT 1, ColorName BIT DEFAULT 1, Image1 BIT DEFAULT 1,
  Image2 BIT DEFAULT 1, Fibers BIT DEFAULT 1, Care BIT DEFAULT 1
);
-- Name here is text: the save writes the current design's name into it.
CREATE TABLE EmbroideryPrintSettings (
  ID INT NOT NULL PRIMARY KEY,
  Name nvarchar(255) DEFAULT '', Category BIT DEFAULT 1, Artist BIT DEFAULT 1, Company BIT DEFAULT 1,
  Description BIT DEFAULT 1, ColorFamily BIT DEFAULT 1, Colors BIT DEFAULT 1, Dimensions BIT DEFAULT 1,
  StitchCount BIT DEFAULT 1, ColorStops BIT DEFAULT 1, Formats BIT DEFAULT 1, Source BIT DEFAULT 1, Price BIT DEFAULT 1,
  Image1 BIT DEFAULT 1, Image2 BIT DEFAULT 1, Notes BIT DEFAULT 1, Active BIT DEFAULT 1, ColorName BIT DEFAULT 1
);
CREATE TABLE EquipmentPrintSettings (
  ID INT NOT NULL PRIMARY KEY,
  Name BIT DEFAULT 1, Storage BIT DEFAULT 1, Type BIT DEFAULT 1, Mfg BIT DEFAULT 1, Model BIT DEFAULT 1,
  Serial BIT DEFAULT 1, Warranty BIT DEFAULT 1, Description BIT DEFAULT 1, Dimensions BIT DEFAULT 1,
  Accessories BIT DEFAULT 1, Source BIT DEFAULT 1, Quantity BIT DEFAULT 1, QtyLeft BIT DEFAULT 1, Price BIT DEFAULT 1,
  Date BIT DEFAULT 1, Image1 BIT DEFAULT 1, Image2 BIT DEFAULT 1, Notes BIT DEFAULT 1, Active BIT DEFAULT 1
);
CREATE TABLE PatternsPrintSettings (
  ID INT NOT NULL PRIMARY KEY,
  Number BIT DEFAULT 1, SizeRange BIT DEFAULT 1, Description BIT DEFAULT 1, Notes BIT DEFAULT 1, Storage BIT DEFAULT 1,
  Price BIT DEFAULT 1, Zippers BIT DEFAULT 1, Buttons BIT DEFAULT 1, Snaps BIT DEFAULT 1, Hooks BIT DEFAULT 1,
  OtherNotions BIT DEFAULT 1, Fabrics BIT DEFAULT 1, Width1 BIT DEFAULT 1, Qty1 BIT DEFAULT 1, Width2 BIT DEFAULT 1,
  Qty2 BIT DEFAULT 1, Company BIT DEFAULT 1, Image1 BIT DEFAULT 1, Image2 BIT DEFAULT 1, Image3 BIT DEFAULT 1,
  Image4 BIT DEFAULT 1, Source BIT DEFAULT 1, Category BIT DEFAULT 1, BodyType BIT DEFAULT 1, Active BIT DEFAULT 1
);
CREATE TABLE ProjectsPrintSettings (
  ID INT NOT NULL PRIMARY KEY,
  Start BIT DEFAULT 1, Finish BIT DEFAULT 1, Pattern BIT DEFAULT 1, ProjectSize BIT DEFAULT 1, Fabric1 BIT DEFAULT 1,
  Fabric2 BIT DEFAULT 1, Color BIT DEFAULT 1, Inspiration BIT DEFAULT 1, Cost BIT DEFAULT 1, Image1 BIT DEFAULT 1,
  Image2 BIT DEFAULT 1, Image3 BIT DEFAULT 1, Image4 BIT DEFAULT 1, Notes BIT DEFAULT 1, Active BIT DEFAULT 1,
  Embellishment BIT DEFAULT 1, Description BIT DEFAULT 1, Type BIT DEFAULT 1
);
CREATE TABLE BookPrintSettings (
  ID INT NOT NULL PRIMARY KEY,
  Name2 BIT DEFAULT 1, Authors BIT DEFAULT 1, Publisher BIT DEFAULT 1, Date BIT DEFAULT 1, Cost BIT DEFAULT 1,
  Storage BIT DEFAULT 1, Loaned BIT DEFAULT 1, Category BIT DEFAULT 1, Notes BIT DEFAULT 1, Source BIT DEFAULT 1,
  Subject BIT DEFAULT 1, Active BIT DEFAULT 1, Description BIT DEFAULT 1, ISBN BIT DEFAULT 1, Format BIT DEFAULT 1,
  Image1 BIT DEFAULT 1, Image2 BIT DEFAULT 1, Image3 BIT DEFAULT 1, Image4 BIT DEFAULT 1
);
INSERT INTO FabricPrintSettings (ID) VALUES (0);
INSERT INTO NotionsPrintSettings (ID) VALUES (0);
INSERT INTO EmbroideryPrintSettings (ID) VALUES (0);
INSERT INTO EquipmentPrintSettings (ID) VALUES (0);
INSERT INTO PatternsPrintSettings (ID) VALUES (0);
INSERT INTO ProjectsPrintSettings (ID) VALUES (0);
INSERT INTO BookPrintSettings (ID) VALUES (0);

-- Lookup lists for the combo boxes.
CREATE TABLE Authors (Name nvarchar(255) NOT NULL PRIMARY KEY COLLATE NOCASE);
CREATE TABLE BodyTypes (Name nvarchar(100) NOT NULL PRIMARY KEY COLLATE NOCASE);
CREATE TABLE Companies (Name nvarchar(100) NOT NULL PRIMARY KEY COLLATE NOCASE);
CREATE TABLE ConstructionTypes (Name nvarchar(100) NOT NULL PRIMARY KEY COLLATE NOCASE);
CREATE TABLE EmbCategories (Name nvarchar(100) NOT NULL PRIMARY KEY COLLATE NOCASE);
CREATE TABLE EmbCompanies (Name nvarchar(100) NOT NULL PRIMARY KEY COLLATE NOCASE);
CREATE TABLE EquipmentTypes (Name nvarchar(100) NOT NULL PRIMARY KEY COLLATE NOCASE);
CREATE TABLE Formats (Name nvarchar(100) NOT NULL PRIMARY KEY COLLATE NOCASE);
CREATE TABLE NotionsTypes (Name nvarchar(100) NOT NULL PRIMARY KEY COLLATE NOCASE);
CREATE TABLE ProjectTypes (Name nvarchar(100) NOT NULL PRIMARY KEY COLLATE NOCASE);
CREATE TABLE PubTypes (Name nvarchar(100) NOT NULL PRIMARY KEY COLLATE NOCASE);
CREATE TABLE Publishers (Name nvarchar(255) NOT NULL PRIMARY KEY COLLATE NOCASE);
CREATE TABLE Subjects (Name nvarchar(100) NOT NULL PRIMARY KEY COLLATE NOCASE);
CREATE TABLE Categories (Category nvarchar(100) NOT NULL PRIMARY KEY COLLATE NOCASE);
-- 'All' means no colour filter.
CREATE TABLE ColorFamilies (NAME nvarchar(1000) NOT NULL PRIMARY KEY COLLATE NOCASE);
INSERT INTO ColorFamilies (NAME) VALUES ('All'), ('Black'), ('White'), ('Gray'), ('Blue'), ('Red'), ('Yellow'), ('Green'), ('Purple'), ('Orange');
