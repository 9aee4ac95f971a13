-- The program's database, Investor.mdb, at its current version. The build makes the file from
-- this script where there is none yet.
CREATE TABLE Partnerships (
    ID varchar(3) PRIMARY KEY,
    Name varchar(50), Address1 varchar(50), Address2 varchar(50), Address3 varchar(50),
    City varchar(30), State varchar(2), Zip varchar(10), Contact varchar(50), Telephone varchar(20),
    [Tax ID] varchar(11), Capitalization currency, DateFormed datetime, Active bit
);
CREATE TABLE Investors (
    Key INTEGER PRIMARY KEY AUTOINCREMENT,
    PartnershipID varchar(3), TIN varchar(11), Sequence int,
    FirstName varchar(30), LastName varchar(40), DisplayName varchar(85), Payee varchar(85),
    Address1 varchar(50), Address2 varchar(50), Address3 varchar(50), Address4 varchar(50), Address5 varchar(50),
    City varchar(30), State varchar(2), Zip varchar(10),
    MailToFlag bit, mFirstName varchar(30), mLastName varchar(40),
    mAddress1 varchar(50), mAddress2 varchar(50), mAddress3 varchar(50), mAddress4 varchar(50), mAddress5 varchar(50),
    mCity varchar(30), mState varchar(2), mZip varchar(10),
    PartnerPercent currency, RegularDist currency, Withholding currency NOT NULL DEFAULT 0.0,
    Status bit, DateIn datetime, DateOut datetime,
    DistYTD currency, WithYTD currency NOT NULL DEFAULT 0.0, DistPriorYear currency, WithPriorYear currency
);
CREATE TABLE Checks (
    CheckNumber int PRIMARY KEY, ID varchar(3), Key integer, Name varchar(85), CheckDate datetime,
    Amount currency, Withholding currency, Period varchar(50), Message varchar(50), CheckMemo varchar(80),
    VoidDate datetime, Cleared bit, Replacing int, Replaced bit
);
CREATE TABLE PreChecks (
    CheckNumber int PRIMARY KEY, ID varchar(3), Key integer, Name varchar(85), CheckDate datetime,
    Amount currency, Withholding currency, Period varchar(50), Message varchar(50), CheckMemo varchar(80),
    VoidDate datetime, Cleared bit, Replacing int, Replaced bit
);
CREATE TABLE Control (
    LastCheckNumber int PRIMARY KEY, UserName varchar(18), Passwrd varchar(18),
    posForX double, posForY double, posDateX double, posDateY double, posPayeeX double, posPayeeY double,
    posAmountX double, posAmountY double, posAlphaX double, posAlphaY double,
    posAddressX double, posAddressY double, posMemoX double, posMemoY double, LastUpdate integer
);
INSERT INTO Control VALUES (0, 'user', 'DEFAULT_PASSWORD',
    5.0, 57.0, 695.0, 85.5, 60.0, 133.0, 630.0, 135.85, 20.0, 156.75, 20.0, 190.0, 20.0, 285.0, NULL);
