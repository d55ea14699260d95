-- Group C: the tables, views, procedures and functions that the group's screens run in plain view.

-- GridForm3: the material register, the result rows of each material and the sub-account contents.
CREATE TABLE Register_Mat (
    Reg_Id int PRIMARY KEY,
    Marka nvarchar(100),
    YearPeriod nvarchar(20),
    Calculator nvarchar(100)
)
GO
CREATE TABLE Subs_MatFind (
    Subs_Id int,
    Reg_Id int,
    CarName nvarchar(100),
    Marka nvarchar(100),
    MatPeriod nvarchar(20),
    YearPeriod nvarchar(20),
    Summa nvarchar(30),
    Calculator nvarchar(100),
    Rate nvarchar(30)
)
GO
CREATE TABLE SubsContain (
    Subs_Id int,
    Reg_Id int,
    Marka nvarchar(100),
    YearPeriod nvarchar(20),
    Subs_EndDate datetime
)
GO
CREATE TABLE SubFind (
    Reg_Id int
)
GO

-- LookupForm: the passport records its R1 modes search by holder name and passport number.
CREATE TABLE SC_R1_H (
    ID int PRIMARY KEY,
    PASSP_NO nvarchar(100),
    PASS_NUM nvarchar(30),
    SER_DATE nvarchar(30),
    SER_NUM nvarchar(30),
    CUST_TIN nvarchar(30)
)
GO
