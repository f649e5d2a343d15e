CREATE PROCEDURE Get_Max_Ticket_No @pCoCode nvarchar(10), @pYearID nvarchar(10), @pUserID nvarchar(10), @pTicket_No int OUTPUT
AS
BEGIN
    INSERT INTO tblSlip (CoCode, YearID, UserID, EntryDate) VALUES (@pCoCode, @pYearID, @pUserID, GETDATE())
    SELECT @pTicket_No = SCOPE_IDENTITY()
END
