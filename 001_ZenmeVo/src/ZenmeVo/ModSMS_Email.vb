' Loads SMS and email settings from the settings table into public module fields that the rest of
' the program reads. It also supplies helpers for recipient lookups and a daily send log.
' Get_SMS_Email_Setting fills a shared DataSet and DataView once, then reads each setting through
' GetSettingValues_SMS, which filters that view by name and falls back to a default. The view is
' emptied at the end of the load, so setting lookups only work during that load. The mobile number
' lookups depend on sCustomer_Name and sSupplier_Name being set first, while the email lookups
' take the name as an argument, and errors go to ErrorLogWrite rather than up to callers.
Imports UsrRegister
Imports System.Net.Http
Imports System.Net.Http.Headers

Namespace ZenmeVo
Module ModSMS_Email
    ''' <summary>
    ''' DsTmp and TmpDw are shared by Get_SMS_Email_Setting and GetSettingValues_SMS. The view is
    ''' built over the table filled at load, and its RowFilter is changed on every lookup.
    ''' </summary>
    Dim DsTmp As New DataSet
    Dim TmpDw As DataView
    ''' <summary>
    ''' Enum values are concatenated into SQL as their numbers, Send_Mail = 0 and Send_SMS = 1, as
    ''' Get_MobileNo does for the scheduler table.
    ''' </summary>
    Public Enum Table_Type
        Send_Mail
        Send_SMS
    End Enum
    Public bln_SMS_License_Status As Boolean = False
    Public blnSend_Email_In_This_PC As Boolean = False
    Public blnEnable_SMS_Email_On_Every_Weighment As Boolean = False
    Public blnSend_SMS_Email_Only_Finle_Weighment As Boolean = False
    Public blnActive_Check_Internet_Availability_Via_Ping As Boolean = False
    Public bln_Is_System_Setting_Open As Boolean = False

    Public blnActive_Email_Sending_Facility As Boolean = False
    Public blnActive_Auto_Store_PDF_File_in_Date_Wise_Folder As Boolean = False
    Public blnActive_Ticket_Export_In_PDF As Boolean = False
    Public sExport_PDF_File_Path As String = String.Empty
    Public sExport_PDF_File As String = String.Empty
    Public blnActive_Send_Email_On_Customer_EmailID As Boolean = False
    Public blnActive_Send_Email_On_Supplier_EmailID As Boolean = False


    Public sTo_Email_ID_List_Ticket As String = String.Empty
    Public sTo_Email_ID_List_Daily As String = String.Empty
    Public sFrom_Email As String = String.Empty
    Public sUser_Name As String = String.Empty
    Public sPass As String = String.Empty
    Public sSMTP As String = String.Empty
    Public sPort As String = String.Empty
    Public sEnableSsl As Boolean = False

    Public blnActive_SMS_Sending_Facility As Boolean = False

    Public Enum Send_SMS_With_Dongle_Or_Web
        SMS_Dongle
        WEB_Based_SMS
        WhatsApp
    End Enum
    ''' <summary>
    ''' Holds the raw stored number; the enum above numbers its members 0, 1 and 2 in declaration
    ''' order.
    ''' </summary>
    Public iSend_SMS_By_Dongle_Or_Web As Int16 = 0
    Public blnSend_SMS_With_Dongle_Or_Web As Boolean = False
    Public Enum WEB_SMS_Provider
        General
    End Enum
    Public iWEB_SMS_Provider_Inex As Int16 = 0
    Public blnActive_Send_SMS_On_Customer As Boolean = False
    Public blnActive_Send_SMS_On_Supplier As Boolean = False
    Public blnActive_Send_SMS_On_Other_Three_No As Boolean = False

    Public blnActive_Use_Mobile_No_List_Only_For_Summary_SMS As Boolean = False
    Public blnActive_Daily_Summary_SMS As Boolean = False
    Public blnActive_Truncate_SMS_Text As Boolean = False
    Public blnActive_Send_Email_Daily_Summary_Excel_Sheet As Boolean = False


    ''' <summary>
    ''' These defaults stand until Get_SMS_Email_Setting overwrites them from the SMS_Comp_Port_No
    ''' and SMS_Buad_rate settings.
    ''' </summary>
    Public iComp As Int32 = 1
    Public iBuadRate As Int32 = 9600
    Public sMobile_No_Global As String = String.Empty
    Public iLast_No_For_SMS As Long
    Public iMax_No_For_SMS As Long

    Public iCurr_Slip_Code_For_SMS As Int32 = 0
    Public iCurr_Slip_Code_For_Mail As Int32 = 0
    Public sCustomer_Name As String = String.Empty
    Public sSupplier_Name As String = String.Empty
    Public sCustomer_Other_Mobile As String = String.Empty
    Public sSMS_Query As String = String.Empty
    Public sSMS_Format As String = String.Empty
    Public sSMS_Summary_Query As String = String.Empty
    Public sSMS_Summary_Format As String = String.Empty
    Public sSummary_Email_Query As String = String.Empty

    Public sEmail_Query As String = String.Empty
    Public sEmail_Format As String = String.Empty

    Public sAPI_URL_For_WEB_SMS As String = String.Empty
    Public sMobile_No_Seprator As String = String.Empty
    Public blnStatus_False As Boolean = False
    Public bln_SMS_Sent_By_Visible As Boolean = False
    Public bln_Field_Seprator_Require As Boolean = False
    Public sSMS_Sent_By_lbl As String = String.Empty

    Public sSMS_Ticket_No_Lbl As String = "Ticket No."
    ''' <summary>
    ''' Loads settings in a fixed order: master switches first, then the licence check, then an
    ''' early exit when nothing is enabled, then every remaining value. Settings below an early exit
    ''' keep whatever values they held before this call.
    ''' </summary>
    Public Sub Get_SMS_Email_Setting()
        Dim aClsSms_Emial As clsApplicationSetting
        Try
            ' The tables are cleared so the reload starts from an empty DataSet, and the fill
            ' result is then wrapped in the view that GetSettingValues_SMS filters.
            DsTmp.Tables.Clear()
            DsTmp = clsConnection.FillDataTable_SMS("Select * From tblSMS_Setting ", "tbl", DsTmp, 3, False)
            TmpDw = New DataView(DsTmp.Tables("tbl"))

            ' Each flag compares the stored text with 1 after numeric conversion. "1" gives True,
            ' and a missing or blank setting falls back to "0" and gives False. A non-numeric
            ' value throws, which jumps to the Catch and leaves every later setting unread.
            blnActive_Send_Email_Daily_Summary_Excel_Sheet = IIf(GetSettingValues_SMS("Active_Send_Email_Daily_Summary_Excel_Sheet", 0) = 1, True, False)

            blnActive_SMS_Sending_Facility = IIf(GetSettingValues_SMS("Active_SMS_Sending_Facility", 0) = 1, True, False)
            blnActive_Email_Sending_Facility = IIf(GetSettingValues_SMS("Active_Email_Sending_Facility", 0) = 1, True, False)

            blnEnable_SMS_Email_On_Every_Weighment = IIf(GetSettingValues_SMS("Enable_SMS_Email_On_Every_Weighment", 0) = 1, True, False)
            blnSend_SMS_Email_Only_Finle_Weighment = IIf(GetSettingValues_SMS("Send_SMS_EMail_Only_Finle_Weighment", 0) = 1, True, False)

            ' The licence type decides how SMS licensing is checked. Type 1 calls the licence
            ' module's check, type 2 reads element 6 of the dongle licence array and accepts "YES"
            ' or "Y", and type 3 does nothing here.
            If ModLicense.iLicense_Type = 1 Then
                ModLicense.SMS_License_Checking_5_12("Check")
            ElseIf ModLicense.iLicense_Type = 2 Then
                UsrRegister.ModVariable.Is_SMS_License_Enable = IIf(ModLicense.Arr_Dongle_License(6) = "YES" Or ModLicense.Arr_Dongle_License(6) = "Y", True, False)
            ElseIf ModLicense.iLicense_Type = 3 Then
            End If

            ' When email or SMS sending is on, the licence must verify. On failure the status bar
            ' shows a message and the load jumps to Proc_Exit, skipping everything after this
            ' block.
            If blnActive_Email_Sending_Facility = True Or blnActive_SMS_Sending_Facility = True Then
                Dim aVerify_Lic As New clsVerify_Lic
                If aVerify_Lic.Verify_Lic_Email_SMS() = False Then
                    MDI.StatusBar.Items("MSG").Text = "Email License Is Not Verifyed."
                    aVerify_Lic = Nothing
                    GoTo Proc_Exit
                End If
            End If

            ' Loading continues if any one of the three features is on, so the daily summary sheet
            ' alone is enough to read the remaining settings.
            If (blnActive_Email_Sending_Facility = False And blnActive_SMS_Sending_Facility = False And blnActive_Send_Email_Daily_Summary_Excel_Sheet = False) Then
                GoTo Proc_Exit
            End If

            blnActive_Check_Internet_Availability_Via_Ping = IIf(GetSettingValues_SMS("Active_Check_Internet_Availability_Via_Ping", 0) = 1, True, False)
            blnActive_Send_Email_On_Customer_EmailID = IIf(GetSettingValues_SMS("Active_Send_Email_On_Customer_EmailID", 0) = 1, True, False)
            blnActive_Send_Email_On_Supplier_EmailID = IIf(GetSettingValues_SMS("Active_Send_Email_On_Supplier_EmailID", 0) = 1, True, False)

            sTo_Email_ID_List_Ticket = clsEmail_Sender.Get_EmailID(Val(Email_ID_Type.Ticket))

            sTo_Email_ID_List_Daily = clsEmail_Sender.Get_EmailID(Val(Email_ID_Type.Summary))

            sFrom_Email = GetSettingValues_SMS("From_Email_ID", "")
            sUser_Name = GetSettingValues_SMS("Email_User_Name", "")
            sPass = GetSettingValues_SMS("Email_Password", "")
            sSMTP = GetSettingValues_SMS("Email_SMTP", "")
            sPort = GetSettingValues_SMS("Email_Port", "")
            sEnableSsl = IIf(GetSettingValues_SMS("Email_EnableSsl", 0) = 1, True, False)

            ' The returned text converts implicitly to Int16, e.g. "1" becomes 1.
            iSend_SMS_By_Dongle_Or_Web = GetSettingValues_SMS("Send_SMS_By_Dongle_Or_Web", 0)
            iWEB_SMS_Provider_Inex = GetSettingValues_SMS("Web_SMS_Provider", 0)

            blnActive_Send_SMS_On_Customer = IIf(GetSettingValues_SMS("Active_Send_SMS_On_Customer", 0) = 1, True, False)
            blnActive_Send_SMS_On_Supplier = IIf(GetSettingValues_SMS("Active_Send_SMS_On_Supplier", 0) = 1, True, False)
            blnActive_Send_SMS_On_Other_Three_No = IIf(GetSettingValues_SMS("Active_Send_SMS_On_Other_Three_No", 0) = 1, True, False)

            blnActive_Use_Mobile_No_List_Only_For_Summary_SMS = IIf(GetSettingValues_SMS("Active_Use_Mobile_No_List_Only_For_Summary_SMS", 0) = 1, True, False)
            blnActive_Daily_Summary_SMS = IIf(GetSettingValues_SMS("Active_Daily_Summary_SMS", 0) = 1, True, False)
            blnActive_Truncate_SMS_Text = IIf(GetSettingValues_SMS("Active_Truncate_SMS_Text", 0) = 1, True, False)

            sAPI_URL_For_WEB_SMS = GetSettingValues_SMS("API_URL_For_WEB_SMS", "")
            ' When the stored separator is blank, ";" is used, which matches the separator
            ' Get_MobileNo and the mobile lookups use.
            sMobile_No_Seprator = GetSettingValues_SMS("Mobile_No_Seprator", ";")

            sSMS_Sent_By_lbl = GetSettingValues_SMS("SMS_Sent_By_lbl", "Demo Company")

            bln_SMS_Sent_By_Visible = IIf(GetSettingValues_SMS("SMS_Sent_By", 0) = 1, True, False)
            bln_Field_Seprator_Require = IIf(GetSettingValues_SMS("Field_Seprator_Require", 0) = 1, True, False)

            sSMS_Query = GetSettingValues_SMS("SMS_Query", "")
            ' Stored queries and formats hold "~" in place of apostrophes, and each is restored
            ' here, e.g. "Name=~A~" becomes "Name='A'".
            sSMS_Query = sSMS_Query.Replace("~", "'")
            sSMS_Format = GetSettingValues_SMS("SMS_Format", "")
            sSMS_Format = sSMS_Format.Replace("~", "'")

            sSMS_Summary_Query = GetSettingValues_SMS("SMS_Summary_Query", "")
            sSMS_Summary_Query = sSMS_Summary_Query.Replace("~", "'")
            sSMS_Summary_Format = GetSettingValues_SMS("SMS_Summary_Format", "")
            sSMS_Summary_Format = sSMS_Summary_Format.Replace("~", "'")

            sEmail_Query = GetSettingValues_SMS("Email_Query", "")
            sEmail_Query = sEmail_Query.Replace("~", "'")
            sEmail_Format = GetSettingValues_SMS("Email_Format", "")
            sEmail_Format = sEmail_Format.Replace("~", "'")

            sSummary_Email_Query = GetSettingValues_SMS("Summary_Email_Query", "")
            sSummary_Email_Query = sSummary_Email_Query.Replace("~", "'")

            ' Val reads the leading number of the text: "9600" gives 9600 and "3" gives 3. Text
            ' starting with a non-digit gives 0.
            iBuadRate = Val(GetSettingValues_SMS("SMS_Buad_rate", "9600"))
            iComp = Val(GetSettingValues_SMS("SMS_Comp_Port_No", "1"))


            aClsSms_Emial = New clsApplicationSetting

            ' This per-PC switch is read from an INI file rather than the shared settings table,
            ' so each machine decides on its own whether it sends and purges sent rows below.
            blnSend_Email_In_This_PC = IIf(aClsSms_Emial.INIRead("", sSection_Name, "Send_Email_In_This_PC", "0") = 1, True, False)

            aClsSms_Emial = Nothing
            If blnSend_Email_In_This_PC = True Then
                Dim Sql As String = ""
                ' The purge matches the enabled services. With both on, only rows sent by both
                ' email and SMS are deleted, so a row still waiting for SMS survives. With email
                ' only, rows flagged as emailed go regardless of their SMS flag.
                If blnActive_Email_Sending_Facility = True And blnActive_SMS_Sending_Facility = True Then 'Delete only once when both services are active
                    Sql = " Delete From tblSlip_SMS Where Sending_Status = " & TrueValue & " And Sending_Status_SMS = " & TrueValue & " "
                ElseIf blnActive_Email_Sending_Facility = True Then
                    Sql = " Delete From tblSlip_SMS Where Sending_Status = " & TrueValue & " "
                ElseIf blnActive_SMS_Sending_Facility = True Then
                    Sql = " Delete From tblSlip_SMS Where Sending_Status_SMS = " & TrueValue & " "
                End If
                If Sql <> "" Then
                    clsConnection.ExicuteNoneQuery_SMS(Sql, 3, False)
                End If
            End If


            ' The scheduler's mobile list is loaded last, after all switches and formats.
            sMobile_No_Global = Get_MobileNo()

' Both the normal path and the early exits pass here. Clearing the view's table empties TmpDw, so
' any later GetSettingValues_SMS call returns its default until the next load.
Proc_Exit:
            DsTmp.Tables.Clear()
            TmpDw.Table.Clear()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Filters the shared view to the row whose SettingName matches and takes SettingValue, with
    ''' DBNull becoming "". The filter is then cleared so the next lookup sees every row again. A
    ''' blank or missing value, or an empty view, returns iDefaultValues.
    ''' </summary>
    Private Function GetSettingValues_SMS(ByVal iSettingName As String, Optional ByVal iDefaultValues As String = "0") As String
        Dim Value As String = ""
        Try
            If TmpDw.Count > 0 Then
                TmpDw.RowFilter = " SettingName='" & iSettingName & "' "
                If TmpDw.Count > 0 Then
                    Value = IIf(IsDBNull(TmpDw(0)("SettingValue")), "", TmpDw(0)("SettingValue"))
                End If
                TmpDw.RowFilter = ""
            End If

            If Value = "" Then Value = iDefaultValues
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message)
        Finally
        End Try
        Return Value
    End Function

    ''' <summary>
    ''' Joins Mobile_No from every scheduler row of type Send_SMS with ";", e.g. rows "111" and
    ''' "222" give "111;222". With no rows it returns "" at once. Rows that are all blank also give
    ''' "" and set blnStatus_False, which nothing in this module resets.
    ''' </summary>
    Private Function Get_MobileNo() As String
        Dim MobileNo As String = ""
        Dim Sql As String
        Dim dsMobile_No As New DataSet
        Try
            Sql = " Select * From tblMail_Scheduler Where Table_Type =" & Table_Type.Send_SMS
            dsMobile_No = clsConnection.FillDataTable_SMS(Sql, "tbl", dsMobile_No, 3, False)

            If dsMobile_No.Tables(0).Rows.Count <= 0 Then
                Return MobileNo
            End If

            For i = 0 To dsMobile_No.Tables(0).Rows.Count - 1
                ' A blank first value leaves MobileNo empty, so the next number is added without a
                ' leading separator.
                MobileNo = IIf(MobileNo = "", "", MobileNo & ";") & dsMobile_No.Tables(0).Rows(i)("Mobile_No").ToString
            Next
            If MobileNo = "" Then
                blnStatus_False = True
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message)
        Finally
            dsMobile_No = Nothing
        End Try
        Return MobileNo
    End Function
    ''' <summary>
    ''' Looks up the first tblParty_Master row named sCustomer_Name, which callers must set
    ''' beforehand, with apostrophes doubled for the SQL literal. A found number gets a trailing
    ''' ";", e.g. "111" becomes "111;", so callers can append more numbers. No match or a blank
    ''' number returns "".
    ''' </summary>
    Public Function Get_Customer_MobileNo() As String
        Dim CustomerMobile_No As String = ""
        Dim Sql As String
        Dim DsCustomerMobile_No As New DataSet
        Try
            Sql = " Select Party_Mobile From tblParty_Master Where Party_Name ='" & sCustomer_Name.Replace("'", "''") & "' "
            DsCustomerMobile_No = clsConnection.FillDataTable_SMS(Sql, "tbl", DsCustomerMobile_No, 3, False)

            If DsCustomerMobile_No.Tables(0).Rows.Count > 0 Then
                CustomerMobile_No = DsCustomerMobile_No.Tables(0).Rows(0)("Party_Mobile").ToString
                If CustomerMobile_No <> "" Then
                    CustomerMobile_No = CustomerMobile_No & ";"
                End If
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message)
        Finally
            DsCustomerMobile_No = Nothing
        End Try
        Return CustomerMobile_No
    End Function

    ''' <summary>
    ''' Works like the customer lookup against tblSupplier_Master using sSupplier_Name. It returns
    ''' the first match with a trailing ";", or "".
    ''' </summary>
    Public Function Get_Supplier_MobileNo() As String
        Dim SupplierMobile_No As String = ""
        Dim Sql As String
        Dim DsSupplierMobile_No As New DataSet
        Try
            Sql = " Select Supplier_Mobile From tblSupplier_Master Where Supplier_Name ='" & sSupplier_Name.Replace("'", "''") & "' "
            DsSupplierMobile_No = clsConnection.FillDataTable_SMS(Sql, "tbl", DsSupplierMobile_No, 3, False)

            If DsSupplierMobile_No.Tables(0).Rows.Count > 0 Then
                SupplierMobile_No = DsSupplierMobile_No.Tables(0).Rows(0)("Supplier_Mobile").ToString
                If SupplierMobile_No <> "" Then
                    SupplierMobile_No = SupplierMobile_No & ";"
                End If
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message)
        Finally
            DsSupplierMobile_No = Nothing
        End Try
        Return SupplierMobile_No
    End Function

    ''' <summary>
    ''' Appends a START/END block containing the given text to a per-day file under ErrorLog in the
    ''' startup folder. The file name uses unpadded day, month and year, so day 5 of month 3 gives
    ''' "Mail_SMS_Log_5_3_" followed by the year. Failures go to ErrorLogWrite.
    ''' </summary>
    Public Function Mail_SMS_Log_Write(Optional ByVal sStr As String = "") As Boolean
        Try

            Dim strPath As String = Application.StartupPath
            Dim str As String = strPath & "\ErrorLog\Mail_SMS_Log_" & Now.Day & "_" & Now.Month & "_" & Now.Year & ".txt"

            If Not System.IO.File.Exists(str) Then
                If (Not System.IO.Directory.Exists(strPath & "\ErrorLog")) Then
                    System.IO.Directory.CreateDirectory(strPath & "\ErrorLog")
                End If
                ' A new file is seeded with a header before appending. BinaryWriter writes a
                ' length prefix ahead of the string, so the header begins with one byte holding
                ' its length.
                Dim logCreate As New IO.FileStream(str, IO.FileMode.CreateNew)
                Dim logWriter As New IO.BinaryWriter(logCreate)
                logWriter.Write(" Log File Create ")
                logWriter.Close()
                logCreate.Close()
            End If

            Using logWriter As IO.StreamWriter = IO.File.AppendText(str)
                logWriter.Write(vbCrLf & "--------------START---------------")
                logWriter.WriteLine(" Error : {0} ", sStr)
                logWriter.WriteLine(vbCrLf & "--------------END---------------")
                logWriter.Flush()
                logWriter.Close()
            End Using
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message, ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' Joins Party_Email from every party row with that name using "; ", e.g. two rows "A" and "B"
    ''' give "A; B". Nothing is treated as "", and apostrophes are doubled for the literal. No match
    ''' returns "".
    ''' </summary>
    Public Function Get_Customer_EmailID(ByVal sParty_Name As String) As String
        Dim CustomerEmailID As String = ""
        Dim Sql As String
        Dim dsEmialID As New DataSet
        Try
            Sql = " Select Party_Email From tblParty_Master Where Party_Name = '" & If(sParty_Name, "").Replace("'", "''") & "'"
            dsEmialID = clsConnection.FillDataTable_SMS(Sql, "tbl", dsEmialID, 3, False)

            If dsEmialID.Tables(0).Rows.Count <= 0 Then
                Return CustomerEmailID
            End If

            For I As Integer = 0 To dsEmialID.Tables(0).Rows.Count - 1
                CustomerEmailID = IIf(CustomerEmailID = "", "", CustomerEmailID & "; ") & dsEmialID.Tables(0).Rows(I)("Party_Email").ToString
                CustomerEmailID = CustomerEmailID
            Next

            dsEmialID = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message)
        End Try
        Return CustomerEmailID
    End Function

    ''' <summary>
    ''' Works like the customer email lookup against tblSupplier_Master, joining every matching
    ''' Supplier_Email with "; " or returning "" when none match.
    ''' </summary>
    Public Function Get_Supplier_EmailID(ByVal sSupplier_Name As String) As String

        Dim SupplierEmailID As String = ""
        Dim Sql As String
        Dim dsEmialID As New DataSet
        Try
            Sql = " Select Supplier_Email From tblSupplier_Master Where Supplier_Name = '" & If(sSupplier_Name, "").Replace("'", "''") & "'"
            dsEmialID = clsConnection.FillDataTable_SMS(Sql, "tbl", dsEmialID, 3, False)

            If dsEmialID.Tables(0).Rows.Count <= 0 Then
                Return SupplierEmailID
            End If

            For I As Integer = 0 To dsEmialID.Tables(0).Rows.Count - 1
                SupplierEmailID = IIf(SupplierEmailID = "", "", SupplierEmailID & "; ") & dsEmialID.Tables(0).Rows(I)("Supplier_Email").ToString
                SupplierEmailID = SupplierEmailID
            Next


            dsEmialID = Nothing
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod().Name, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, ex.Message)
        End Try
        Return SupplierEmailID
    End Function

    ''' <summary>
    ''' Has the shape of a remote certificate validation callback. It returns True only when
    ''' sslPolicyErrors is None, so a name mismatch, chain error or missing certificate fails
    ''' validation.
    ''' </summary>
    Public Function AcceptAllCertifications(ByVal sender As Object, ByVal certification As System.Security.Cryptography.X509Certificates.X509Certificate, ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain, ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
    End Function

End Module
End Namespace
