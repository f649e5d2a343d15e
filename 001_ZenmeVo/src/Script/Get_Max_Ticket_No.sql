CREATE PROCEDURE Get_Max_Ticket_No @pCoCode nvarchar(10), @pYearID nvarchar(10), @pUserID nvarchar(10), @pTicket_No int OUTPUT
AS
BEGIN
    SELECT @pTicket_No = IsNull(Max(Ticket_No), 0) + 1 FROM View_Slip_ALL WHERE CoCode = @pCoCode
END
