-- The tables and procedures of the group F screens (RecordsForm2, RecordGridForm, RecordsForm3,
-- RecordManagerForm, ...): only the columns their queries name.

-- RecordsForm2: the position levels.
CREATE TABLE tblPosLevel (
    PosLevelID int IDENTITY(1, 1) NOT NULL PRIMARY KEY,
    PosLevelName nvarchar(50) NULL,
    PosLevelNameLocal nvarchar(50) NULL,
    LimitFrom decimal(18, 2) NULL,
    LimitTo decimal(18, 2) NULL
)
GO
