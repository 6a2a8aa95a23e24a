-- Test database for the SQL Server stand-in: items with an identity key and two procedures.
CREATE TABLE Items (
    ItemNbr BIGINT IDENTITY(1,1) PRIMARY KEY,
    ItemName VARCHAR(50) NOT NULL,
    Price FLOAT NULL,
    Added DATETIME NOT NULL,
    Stock INT NULL
)
GO

-- Adds an item and returns its key in @ItemNbr; returns 1 (and adds nothing) for an empty name.
CREATE PROCEDURE AddItem
    @ItemName VARCHAR(50), @Price FLOAT = NULL, @Added DATETIME, @ItemNbr BIGINT OUTPUT
AS
    IF @ItemName = ''
        RETURN 1
    INSERT INTO Items (ItemName, Price, Added) VALUES (@ItemName, @Price, @Added)
    SET @ItemNbr = SCOPE_IDENTITY()
    RETURN 0
GO

CREATE PROCEDURE ItemsNamed @ItemName VARCHAR(50)
AS
    SELECT ItemNbr, ItemName, Price, Added, Stock FROM Items WHERE ItemName = @ItemName ORDER BY ItemNbr
GO
