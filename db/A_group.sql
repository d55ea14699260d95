-- Tables and procedures of group A's screens (CodeMaintenanceForm, CodeMaintenanceForm2, CustomerForm, ...).

-- CodeMaintenanceForm: the units, listed by Founder. Its group box (@UserID) is the unit's Type,
-- the value the screen loads back into it.
CREATE TABLE Units (
    ID int IDENTITY(1,1) PRIMARY KEY,
    NameArab nvarchar(100),
    NameEng nvarchar(100),
    Code nvarchar(50),
    Type int,
    Founder int,
    Active bit,
    Date_ datetime DEFAULT GETDATE()
)
GO
CREATE PROCEDURE Sp_GetEmp_Units
    @Kind nvarchar(50), @nameg nvarchar(100), @namea nvarchar(100), @Code nvarchar(50),
    @UserID int, @Founder int, @Active bit
AS
INSERT INTO Units (NameArab, NameEng, Code, Type, Founder, Active)
VALUES (@namea, @nameg, @Code, @UserID, @Founder, @Active)
GO
CREATE PROCEDURE Sp_ModiEmp_Units
    @Kind nvarchar(50), @nameg nvarchar(100), @namea nvarchar(100), @Code nvarchar(50),
    @UserID int, @Founder int, @Active bit, @ID int
AS
UPDATE Units SET NameArab = @namea, NameEng = @nameg, Code = @Code, Type = @UserID, Founder = @Founder, Active = @Active
WHERE ID = @ID
GO
