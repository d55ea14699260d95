-- The users who may sign in (src/StartupForm.vb), each with the session values the sign-in sets
-- from its row: role, company, branch and fiscal year.
CREATE TABLE Users (
    UserId int IDENTITY(1,1) PRIMARY KEY,
    UserName nvarchar(50) NOT NULL UNIQUE,
    Password nvarchar(50) NOT NULL,
    UserRole nvarchar(50) NOT NULL,
    CompanyId int NOT NULL,
    CompanyCode nvarchar(20) NULL,
    CompanyName nvarchar(100) NULL,
    CompanyAddress nvarchar(200) NULL,
    CompanyPhone nvarchar(50) NULL,
    BranchId int NULL,
    BranchCode nvarchar(20) NULL,
    FiscalYear nvarchar(10) NULL
);

-- The user that the README's start command signs in with.
INSERT INTO Users (UserName, Password, UserRole, CompanyId, CompanyCode, CompanyName, CompanyAddress, CompanyPhone, BranchId, BranchCode, FiscalYear)
VALUES ('admin', 'admin', 'Administrator', 1, 'C01', 'Head Office', '1 Main Street', '555-0100', 1, 'B01', '2024');

-- The main window's menu switches (MainForm3.BuildMenuItems): per company and menu, whether each
-- item (by its control name) is shown, and its quantity and the quantity used.
CREATE TABLE ta_Report (
    rp_colectorid nvarchar(20) NOT NULL,
    rp_type nvarchar(50) NOT NULL,
    rp_ctrl nvarchar(100) NOT NULL,
    rp_visible bit NOT NULL DEFAULT 0,
    rp_Qty int NULL,
    rp_qty_used int NULL
);
