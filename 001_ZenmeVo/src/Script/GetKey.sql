CREATE PROCEDURE GetKey @Val int OUTPUT
AS
BEGIN
    UPDATE tblKey SET iKey = iKey + 1
    SELECT @Val = iKey FROM tblKey
END
