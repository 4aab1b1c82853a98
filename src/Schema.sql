-- PropertyManager database schema (T-SQL).
-- Every table and column that the program's SQL text reads and writes, with the seed rows a
-- first start needs: one Master Admin login and one Settings row. Statements are separated
-- by GO lines.

CREATE TABLE Login (
    UserId INT IDENTITY(1,1) PRIMARY KEY,
    UserName NVARCHAR(50) NULL,
    Password NVARCHAR(50) NULL,
    Role INT NULL
)
GO

CREATE TABLE Settings (
    CouncilName NVARCHAR(200) NULL,
    DistrictName NVARCHAR(200) NULL,
    Session NVARCHAR(20) NULL,
    BillPeriod NVARCHAR(20) NULL,
    NoticeDate NVARCHAR(50) NULL,
    NoticeDate2 NVARCHAR(50) NULL,
    ImagePath NVARCHAR(500) NULL
)
GO

CREATE TABLE Property_Master (
    PropertyID INT IDENTITY(1,1) PRIMARY KEY,
    FormNumber NVARCHAR(50) NULL,
    NewWardNo NVARCHAR(50) NULL,
    ZoneNumber INT NULL,
    NewPropertyNumber NVARCHAR(50) NULL,
    OldPropertyNumber NVARCHAR(50) NULL,
    OldTaxableValue DECIMAL(18,2) NULL,
    OldPropertyTax DECIMAL(18,2) NULL,
    OldCarpetArea DECIMAL(18,2) NULL,
    OldUsageType NVARCHAR(50) NULL,
    NewAssessment INT NULL,
    Area NVARCHAR(50) NULL,
    TotalCarpetArea DECIMAL(18,2) NULL,
    Latitude NVARCHAR(50) NULL,
    Longitide NVARCHAR(50) NULL,
    ShopName NVARCHAR(200) NULL,
    ShopType NVARCHAR(200) NULL,
    OwnerName NVARCHAR(200) NULL,
    TenantName NVARCHAR(200) NULL,
    BhadekaruName NVARCHAR(200) NULL,
    MonthlyRent NVARCHAR(50) NULL,
    Address NVARCHAR(500) NULL,
    AdhaarNo NVARCHAR(50) NULL,
    ContactNo NVARCHAR(50) NULL,
    WaterConnection INT NULL,
    WaterUsage NVARCHAR(50) NULL,
    PipeSize NVARCHAR(50) NULL,
    NoOfToilets INT NULL,
    ToiletFacility INT NULL,
    Legal INT NULL,
    BuildingPermission INT NULL,
    UsagePermission INT NULL,
    BuildingPermissionDate NVARCHAR(50) NULL,
    UsageChange INT NULL,
    ConstChange INT NULL,
    MainRoadName NVARCHAR(200) NULL,
    InterRoadName NVARCHAR(200) NULL,
    PropertyType NVARCHAR(50) NULL,
    TaxOnRent INT NULL DEFAULT 0,
    TotalTaxRebate INT NULL DEFAULT 0,
    OpenPlot INT NULL DEFAULT 0,
    OldRVRise INT NULL DEFAULT 0,
    RebPropertyTax INT NULL DEFAULT 0,
    RebEducationCess INT NULL DEFAULT 0,
    RebVEducationCess INT NULL DEFAULT 0,
    RebServiceTax INT NULL DEFAULT 0,
    RebSwachtaTax INT NULL DEFAULT 0,
    FinalTaxableValue DECIMAL(18,2) NULL DEFAULT 0,
    FinalPropertyTax DECIMAL(18,2) NULL DEFAULT 0,
    FinalEducationCess DECIMAL(18,2) NULL DEFAULT 0,
    FinalVEducationCess DECIMAL(18,2) NULL DEFAULT 0,
    FinalServiceTax DECIMAL(18,2) NULL DEFAULT 0,
    FinalTreeTax DECIMAL(18,2) NULL DEFAULT 0,
    FinalFireTax DECIMAL(18,2) NULL DEFAULT 0,
    FinalSwachtaTax DECIMAL(18,2) NULL DEFAULT 0,
    FinalGrossTax DECIMAL(18,2) NULL DEFAULT 0,
    FinalJalnisaran DECIMAL(18,2) NULL DEFAULT 0,
    NewRateableValue DECIMAL(18,2) NULL,
    OpenLandArea DECIMAL(18,2) NULL,
    FlatsNo NVARCHAR(50) NULL,
    FlatNo NVARCHAR(50) NULL,
    OldWardNo NVARCHAR(50) NULL,
    WardNumber NVARCHAR(50) NULL,
    PrabhagNo NVARCHAR(50) NULL,
    Print_Id INT NULL
)
GO

CREATE TABLE Property_Floor (
    FloorID INT IDENTITY(1,1) PRIMARY KEY,
    PropertyID INT NULL,
    FloorNumber INT NULL,
    ConstructionYear INT NULL,
    ConstructionType INT NULL,
    UsageType INT NULL,
    OccupantTypes INT NULL,
    RentAmount DECIMAL(18,2) NULL,
    OuterArea DECIMAL(18,2) NULL,
    Wadhiv NVARCHAR(50) NULL,
    Rate DECIMAL(18,2) NULL,
    AnnualLettingValue DECIMAL(18,2) NULL,
    RentValue DECIMAL(18,2) NULL,
    Depreciation DECIMAL(18,2) NULL,
    RatableValue DECIMAL(18,2) NULL,
    OccupantType INT NULL
)
GO

CREATE TABLE PropertyAction (
    PropertyId INT NULL,
    Action NVARCHAR(50) NULL,
    Username NVARCHAR(50) NULL,
    UserId INT NULL,
    Actiondate NVARCHAR(50) NULL,
    OldVersion NVARCHAR(500) NULL,
    Newchange NVARCHAR(500) NULL,
    Remark NVARCHAR(500) NULL
)
GO

CREATE TABLE Objection (
    ObjectionId INT IDENTITY(1,1) PRIMARY KEY,
    PropertyID INT NULL,
    ApplicationDate NVARCHAR(50) NULL,
    ApplicationBy NVARCHAR(200) NULL,
    ApplicantContactNo NVARCHAR(50) NULL,
    ObjectionReason NVARCHAR(200) NULL,
    Remark NVARCHAR(500) NULL,
    HearingDate NVARCHAR(50) NULL,
    HearingTime NVARCHAR(50) NULL
)
GO

CREATE TABLE SecondObjection (
    SObjectionId INT IDENTITY(1,1) PRIMARY KEY,
    PropertyID INT NULL,
    SObjectionDate NVARCHAR(50) NULL,
    OutwardNo NVARCHAR(50) NULL,
    Remark NVARCHAR(500) NULL,
    SHearingDate NVARCHAR(50) NULL,
    SHearingTime NVARCHAR(50) NULL
)
GO

CREATE TABLE afterobjection (
    PropertyID INT NULL,
    RateableValue DECIMAL(18,2) NULL,
    PropertyTax DECIMAL(18,2) NULL,
    EducationCess DECIMAL(18,2) NULL,
    VEducationCess DECIMAL(18,2) NULL,
    ServiceTax DECIMAL(18,2) NULL,
    FireTax DECIMAL(18,2) NULL,
    TreeTax DECIMAL(18,2) NULL,
    SwachtaTax DECIMAL(18,2) NULL,
    GrossTax DECIMAL(18,2) NULL
)
GO

CREATE TABLE Thakbaki (
    PropertyID INT NULL,
    BillPeriod NVARCHAR(20) NULL,
    PropertyTax DECIMAL(18,2) NULL,
    VEduCess DECIMAL(18,2) NULL,
    ServiceTax DECIMAL(18,2) NULL,
    TreeTax DECIMAL(18,2) NULL,
    EducationCess DECIMAL(18,2) NULL,
    SwachhtaTax DECIMAL(18,2) NULL,
    FireTax DECIMAL(18,2) NULL,
    GrandTotal DECIMAL(18,2) NULL,
    Paid NVARCHAR(10) NULL DEFAULT 'No'
)
GO

CREATE TABLE BillData (
    BillId INT IDENTITY(1,1) PRIMARY KEY,
    PropertyId INT NULL,
    BillYear NVARCHAR(20) NULL,
    FinalTaxableValue DECIMAL(18,2) NULL,
    PropertyTax DECIMAL(18,2) NULL,
    EducationCess DECIMAL(18,2) NULL,
    VEducationCess DECIMAL(18,2) NULL,
    ServiceTax DECIMAL(18,2) NULL,
    FireTax DECIMAL(18,2) NULL,
    TreeTax DECIMAL(18,2) NULL,
    SwachtaTax DECIMAL(18,2) NULL,
    TotalTax DECIMAL(18,2) NULL,
    Penalty DECIMAL(18,2) NULL,
    BillDate DATETIME NULL,
    BillPaid NVARCHAR(10) NULL,
    GhankachraTax DECIMAL(18,2) NULL,
    BarCode NVARCHAR(100) NULL
)
GO

CREATE TABLE PaymentData (
    PaymentId INT IDENTITY(1,1) PRIMARY KEY,
    PropertyId INT NULL,
    NewWardNo NVARCHAR(50) NULL,
    PropertyTax DECIMAL(18,2) NULL,
    EducationCess DECIMAL(18,2) NULL,
    VEducationCess DECIMAL(18,2) NULL,
    ServiceTax DECIMAL(18,2) NULL,
    TreeTax DECIMAL(18,2) NULL,
    FireTax DECIMAL(18,2) NULL,
    SwachtaTax DECIMAL(18,2) NULL,
    TotalAmount DECIMAL(18,2) NULL,
    PaidAmount DECIMAL(18,2) NULL,
    PaidDate DATETIME NULL,
    PaymentMode NVARCHAR(50) NULL,
    PaymentOption NVARCHAR(50) NULL,
    ChequeNo NVARCHAR(50) NULL,
    ChequeDate NVARCHAR(50) NULL,
    ChequeBank NVARCHAR(200) NULL,
    UserId NVARCHAR(50) NULL,
    Mode NVARCHAR(50) NULL,
    PaidBy NVARCHAR(200) NULL,
    MobileNo NVARCHAR(50) NULL,
    IdProof NVARCHAR(200) NULL,
    GhankachraTax DECIMAL(18,2) NULL DEFAULT 0,
    ManualReceiptNo NVARCHAR(50) NULL,
    CollectionBy NVARCHAR(50) NULL,
    TransactionId NVARCHAR(100) NULL
)
GO

CREATE TABLE FinalTaxes (
    PropertyId INT NULL,
    PropertyTax DECIMAL(18,2) NULL,
    EducationCess DECIMAL(18,2) NULL,
    VEducationCess DECIMAL(18,2) NULL,
    ServiceTax DECIMAL(18,2) NULL,
    FireTax DECIMAL(18,2) NULL,
    TreeTax DECIMAL(18,2) NULL,
    SwachtaTax DECIMAL(18,2) NULL,
    TotalTax DECIMAL(18,2) NULL
)
GO

CREATE TABLE Samayojan (
    SamayojanId INT IDENTITY(1,1) PRIMARY KEY,
    PropertyId INT NULL,
    BillId INT NULL,
    ActualAmount DECIMAL(18,2) NULL,
    SamayojanAmount DECIMAL(18,2) NULL,
    UserId INT NULL,
    ActionDate NVARCHAR(50) NULL,
    Approve NVARCHAR(10) NULL,
    ApprovedBy INT NULL,
    ApprovedDate NVARCHAR(50) NULL
)
GO

INSERT INTO Login (UserName, Password, Role) VALUES (N'admin', N'admin', 0)
GO

-- BillPeriod and Session are one of the sessions the bill forms offer in their lists.
INSERT INTO Settings (CouncilName, DistrictName, Session, BillPeriod, NoticeDate, NoticeDate2, ImagePath)
VALUES (N'Municipal Council', N'District', N'2021-2022', N'2021-2022', N'01-04-2021', N'01-04-2021', N'.')
GO
