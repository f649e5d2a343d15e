' Holds the application-wide state that the rest of the program reads: setting switches and
' values, date and time format patterns, file paths built from the startup folder, shared data
' sets and views, and the enums that give names to stored or selectable numbers. Fields with an
' initializer get their default when the module is first used. Fields without one start at their
' type's default (False, 0 or Nothing) until other code assigns them. RunApplicationEnd drops the
' shared references at the end, so anything that reads them after that call gets Nothing.
Namespace ZenmeVo
Module ModVariable

    Public DsGlobalMaster As New DataSet
    ''' <summary>
    ''' With .NET formatting, "/" in these patterns becomes the current culture's date separator and
    ''' ":" its time separator, so the shown text can differ from the literal pattern.
    ''' </summary>
    Public DateFormatShow As String = "dd/MM/yyyy"

    ''' <summary>
    ''' The stored pattern puts the year first, so stored dates sort as text in date order; HH in
    ''' DateTimeFormat is the 24-hour clock, e.g. 14:05:09 stays "14:05:09".
    ''' </summary>
    Public DateFormatStore As String = "yyyy/MM/dd"
    Public DateTimeFormat As String = "HH:mm:ss"
    Public sWeighbridge_Name_First As String
    Public sWeighbridge_Name_Second As String
    Public sReferance_Ticket_No_Perfix As String
    ''' <summary>
    ''' Short, so the padding digit count can be at most 32767.
    ''' </summary>
    Public iReferance_Ticket_No_Padding_Digit As Short
    Public iReferance_Ticket_No_Generate_On As Short
    Public sLanguage_Font_Name As String
    Public Acc_Current_Year As Integer
    Public CoCode_Web As Integer
    Public blnActive_Weighbridge_Capacity As Boolean
    Public iWB_Max_Capacity As Integer
    Public sMDI_temp_MSG As String
    Public blnAskForSlipPrint As Boolean
    Public sLable_On_Duplicate_Print As String
    Public sDuplicate_Lable As String
    Public iFirst_Wt_Print_No_Of_Copy As Integer
    Public iSecond_Wt_Print_No_Of_Copy As Integer
    Public iWeighment_Entry_No As Integer
    Public bln_Print_User_Name As Boolean
    Public bln_Disable_Password_Protection As Boolean
    Public iPrinting_Type As Integer
    Public blnIs_Ticket_Complete As Boolean
    Public iRTO_Weight As Integer
    Public blnActive_Check_Vehicle_Tare_Tolerance As Boolean
    Public iMinimum_Time As Short
    ''' <summary>
    ''' Created without a table, so it must be given one before it can show any rows.
    ''' </summary>
    Public DwUDF As New DataView

    Public blnActive_Delete_Weighment_Entry_Permanently As Boolean = False

    Public igbl_NewWeigh_for_Vehicle_Master As Double = 0
    Public GridColumnChange As Boolean
    Public Active_Edit_Tk As Boolean
    Public Active_Delete_TK As Boolean
    Public Active_Print_TK As Boolean
    Public Active_Right_User_Wise_TK As Boolean
    Public bln_Is_Audit_Require As Boolean
    Public bln_Is_Reports_Require As Boolean
    Public FieldHelpText As String
    Public FieldHelpVal As Integer
    Public ReportPath As String = String.Empty
    Public iDed_Default_Per As Double = 0
    Public blnActive_Bardan_Weight_Deduction_Facility As Boolean = False
    Public blnActive_Bardan_Qty_Per_Bardan_Wt As Boolean = False
    Public blnActive_Add_Other_Charges_In_Amount As Boolean = False
    ''' <summary>
    ''' A custom .NET pattern with two fixed decimals, rounded: 12.5 gives "12.50", 1234.567 gives
    ''' "1234.57", and 0.5 gives ".50" because # drops a leading zero.
    ''' </summary>
    Public sDed_Wt_Format As String = "####.00"
    Public blnActive_Tea_Leaf_Deduction_Rain_Red_Long As Boolean = False
    Public blnActive_Per_For_Bardan_Weight_Deduction_Facility As Boolean = False
    Public blnActive_Round_Deduction As Boolean = False
    ''' <summary>
    ''' Short, so the rounding step can be at most 32767.
    ''' </summary>
    Public iRound_Deduction_Weight As Short = 0
    Public blnActive_Price_And_Amount_Facility As Boolean = False
    Public blnActive_LxBxH_SFT_Calculation As Boolean = False
    Public blnActive_No_Of_Bag_And_Average_Weight_Facility As Boolean = False
    Public blnActive_Supplier_Wt_Facility As Boolean = False
    ''' <summary>
    ''' Uses the same numbering as Supplier_Wt_Deduction_From, so the default 0 equals GrossWt and 3
    ''' equals Devide_By_NetWt.
    ''' </summary>
    Public iSupplier_Wt_Deduction_From As Integer = 0
    Public blnActive_Carton_Weight_Deduction_Facility As Boolean = False
    Public blnUser_Active_Manual_Weight_Entry As Boolean

    Public blnActive_First_Weighbridge_Facility As Boolean = False
    Public blnActive_Second_Weighbridge_Facility As Boolean = False
    Public blnDisable_Charge_Field As Boolean = False
    Public blnActive_Second_Weight_Less_Charges_Not_Allow_Then_First_Weight_Charges As Boolean = False
    Public blnActive_Generate_Ticket_Referance_No As Boolean = False
    Public sProvide_By As String = "Example Vendor"
    Public sLanguage_Font_Size As Integer = 12
    Public blnApply_Language_On_Input As Boolean = False
    Public sPrefix_Word As String = ""
    Public sAccess_DataBase_Path As String = ""
    Public blnActive_Time_Interval As Boolean = False
    Public iTimeInterval As Long = 0
    Public pComp_GST_No As String = ""
    Public blnCheck_Current_Year_Is_Open As Boolean = False
    Public blnActive_Account_Facility As Boolean = False
    Public blnActive_InOut_Entry_Facility As Boolean = False
    Public blnActive_Axle_WB_Faiclity As Boolean = False
    Public blnActive_Batch_Entry_Facility As Boolean = False
    Public blnActive_Multi_Product_Wt_Entry_Facility As Boolean = False
    Public blnActive_Multi_WB_Facility As Boolean = False
    Public blnActive_Web_Reporting_Facility As Boolean = False
    Public blnActive_VPS_Facility As Boolean = False
    Public blnActive_Metal_Entry_Facility As Boolean = False
    Public blnActive_Disable_to_Save_MAC_ID As Boolean = False
    Public sGross_Label As String = String.Empty
    Public sTare_Label As String = String.Empty
    Public sDSN_Name As String = String.Empty

    Public blnMDI_Timer_Status As Boolean = False
    Public iWeb_Data_Upload_Interval As Integer = 0
    Public iNo_Of_Record_Select As Integer = 0
    Public blnActive_UDF_Field As Boolean = False

    Public UserName As String
    Public LoginStatus As Integer
    Public ServerStatus As Boolean
    ''' <summary>
    ''' Set by GetForm while a registered form is being constructed, 0 otherwise.
    ''' </summary>
    Public iDefaultFormKey As Integer
    Public blnActive_Event_Log_Facility_For_This_PC As Boolean = False
    ''' <summary>
    ''' Built once, when the module is first used, from the startup folder; it does not follow later
    ''' changes to the working directory.
    ''' </summary>
    Public sIniPath As String = Application.StartupPath + "\IniAsset.xml"
    Public sCCTV_Folder_Path As String = String.Empty
    ''' <summary>
    ''' The facility file (clsxFacility) that switches the CCTV, SMS/e-mail, language and other
    ''' optional parts on.
    ''' </summary>
    Public sIni_xFacility As String = Application.StartupPath + "\XFacility.xml"
    ' Joined with the system's separator: the snapshots are written by Bitmap.Save, whose file name
    ' goes to the native image library as it is (no backslash mapping under Mono).
    Public sCCTV_Folder_Path_Temp As String = IO.Path.Combine(Application.StartupPath, "CCTV Temp Image") & IO.Path.DirectorySeparatorChar
    ''' <summary>
    ''' These three are not created here and stay Nothing until other code assigns them;
    ''' RunApplicationEnd sets them back to Nothing.
    ''' </summary>
    Public DsDraftField As DataSet
    Public DsDraftTmp As DataSet
    Public DwDraftTmp As DataView

    ''' <summary>
    ''' SQL_Server and MsSQL are both 0, so they are one value and either name can be compared
    ''' against it.
    ''' </summary>
    Enum DataBase_Type
        SQL_Server = 0
        MsSQL = 0
        Access = 1
        Oracle = 2
    End Enum

    ''' <summary>
    ''' The same database types under the names other callers use; MySql is the ODBC export target.
    ''' </summary>
    Enum DataBaseType
        ''' <summary>
        ''' Numbered like DataBase_Type, so converting a value between the two enums keeps its
        ''' meaning; MsSQL equals SQLServer and MsAccess equals Access.
        ''' </summary>
        MsSQL = 0
        SQLServer = 0
        MsAccess = 1
        Access = 1
        Oracle = 2
        MySql = 3
    End Enum


    ''' <summary>
    ''' Weighing_Type, Time_Type and Date_Type all number Gross 0, Tare 1 and Net 2, so one index
    ''' picks the matching weight, time and date; Date_Type adds 3 and 4 for entry and payment
    ''' dates.
    ''' </summary>
    Enum Weighing_Type
        Gross = 0
        Tare = 1
        Nett = 2
    End Enum

    Enum Time_Type
        Gross_Time = 0
        Tare_Time = 1
        Net_Time = 2
    End Enum

    Enum Date_Type
        Gross_Date = 0
        Tare_Date = 1
        Net_Date = 2
        Entry_Date = 3
        Payment_Date = 4
    End Enum

    Enum Supplier_Wt_Deduction_From
        GrossWt = 0
        NetWt = 1
        FinalWt_After_Deduction = 2
        Devide_By_NetWt = 3
    End Enum

    Enum Stock_InOut_Type
        ''' <summary>
        ''' The members start at 618 rather than 0, so a Stock_InOut_Type variable left at its
        ''' default holds 0, which matches no member.
        ''' </summary>
        Stock_In = 618
        Stock_Out = 619
    End Enum

    Enum Printer_Type
        DotMatrix = 0
        Laser = 1
    End Enum

    Enum Ticket_Type
        Complete = 0
        Pending = 1
    End Enum

    Enum Payment_Type
        Cash = 0
        Card = 1
        Net_Banking = 2
        Cheque = 3
    End Enum

    Enum Email_ID_Type
        Both = 0
        Ticket = 1
        Summary = 2
    End Enum
    Enum View_Both_Export
        View = 0
        Both = 1
        Export = 2
    End Enum

    Public bln_Print_Duplicate_Lable_On_Re_Printing As Boolean = False
    Public blnAsk_To_User_For_Print_Another_Copy As Boolean = False
    Public blnAsk_To_User_For_Print_1st_2nd_Wt_Copy As Boolean = False
    Public blnAsk_To_User_For_Enter_No_Of_Print_Copy As Boolean = False
    Public bln_Ticket_Print_Not_Require As Boolean = False
    Public bln_Ticket_First_Print_Not_Require As Boolean = False
    Public bln_Use_Single_Entry_System As Boolean = False
    Public bln_Active_Disable_Geoss_Tare_Selection_Option As Boolean = False
    Public blnActive_Disable_Gross_Tare_Selection_Option_Second_Wt As Boolean = False
    Public bln_Active_Auto_Weight_Capture_In_Ticket_Saving_Time As Boolean = False
    Public blnActive_Ticket_Navigation_In_Slip_Entry As Boolean = False
    Public bln_Default_Gross_Weight_Select_Firat_Time As Boolean = False
    Public bln_Allow_Save_Zero_Weight As Boolean = False
    Public bln_Select_Tare_Weight_Automatic As Boolean = False
    Public bln_Select_Tare_Weight_From_Product_Master As Boolean = False
    Public bln_Select_Tare_Date_Automatic_From_Vehicle_Master As Boolean = False
    Public bln_Enable_Manual_Tare_Entry As Boolean = False
    Public blnActive_Auto_Delete_Ticket_on_First_Weight As Boolean = False
    Public blnActive_Add_Dummy_Zero As Boolean = False
    Public iAdd_Dummy_Zero As Short = 0

    Public blnActive_Transfer_Slip_Record_From_PC_To_Server As Boolean = False
    Public blnActive_Make_Net_Weight_Always_Positive As Boolean = False
    Public blnActive_Auto_Save_Current_Date_And_Time_In_Slip_Entry As Boolean = False
    Public blnActive_New_Weighment_Start_After_Weight_Zero As Boolean = False
    Public blnActive_Check_Vehicle_Previous_Weighment_Completed As Boolean = False

    Public blnActive_Anti_Theft_Facility As Boolean = False
    ''' <summary>
    ''' Short, so the weight limit can be at most 32767.
    ''' </summary>
    Public iAnti_Theft_Weight_Limit As Short = 0
    Public sAnti_Cam1_File As String = ""
    ''' <summary>
    ''' Starts as the text "NONE" rather than empty.
    ''' </summary>
    Public sAnti_Theft_Status As String = "NONE"
    Public iAnti_theft_Count As Integer = 0
    Public iAnti_theft_Max_Wt As Integer = 0
    Public blnDisplay_Stable_Reading As Boolean = False
    Public iDisplay_Stable_Reading_Cycle As Integer = 0
    Public bln_Disable_Save_Slip_Massage As Boolean = False
    Public bln_Disable_Print_Slip_Massage As Boolean = False
    Public blnActive_Allow_New_Ticket_Current_Time As Boolean = False

    Public blnActive_Allow_Only_Vehicle_Number_Format_XX00XX000 As Boolean = False
    Public blnActive_Ristrict_Vehicle_More_Then_RTO_Weight As Boolean = False

    Public bln_Set_New_Pass_For_Edit_Delete_Option As Boolean = False
    ''' <summary>
    ''' In Visual Basic the 2 is the upper bound, so the array has three slots, indexed 0 to 2.
    ''' </summary>
    Public sPassword_For_Edit_Delete(2) As String
    Public blnSet_New_Password_For_Manual_Weight_Entry As Boolean = False
    Public sNew_Password_For_Manual_Weight_Entry As String = ""
    Public bln_Enable_Manual_Gross_Entry As Boolean = False
    Public sTolerance_Remark As String = ""
    Public blnPayment_Date_Update As Boolean = False
    Public blnActive_Check_Avg_Tare_Tolerance As Boolean = False
    Public iTare_Tolerance_Diff_Check_WT As Integer = 0

    Public blnActive_Set_Minimun_Time_Between_2_Trip As Boolean = False
    Public blnActive_Gross_Equal_Tare_Weight_Not_Allow_Save_In_First_Time As Boolean = False
    Public blnActive_Calculate_Pieces_From_Weight As Boolean = False

    Public iFeedBlank_Line As Integer = 5
    ''' <summary>
    ''' Declared Boolean despite the s prefix, so it holds True or False, with False as the default.
    ''' </summary>
    Public sRestrict_Copy As Boolean = False
    Public sExport_Printing_Type As String = ""
    Public sExport_Report_Name As String = ""
    Public sPrint_Report_Name As String = String.Empty
    ''' <summary>
    ''' Both printer names start as the text "Default".
    ''' </summary>
    Public sPrinter_Name_FirstWt As String = "Default"
    Public sPrinter_Name_SecondWt As String = "Default"
    ''' <summary>
    ''' Has no initializer, so it starts at ArCommandNone, the enum member that is 0.
    ''' </summary>
    Public Command As ArCommand

    Enum Export_File_Format
        Excel_Format = 0
        Text_Format = 1
        CSV_Format = 2
        IMS_xls = 3
        IMS_xlsx = 4
    End Enum

    Public Enum ComboValueType
        StoreValueMember = 0
        StoreSelectedIndex = 1
        StoreText = 2
        None = 3
    End Enum

    Public Enum DB
        None = 0
        ''' <summary>
        ''' Comp, Company, SQL, Local and MainDB are all 3, so comparisons cannot tell them apart,
        ''' and turning the value back into a name does not reliably give the name that was used.
        ''' </summary>
        Mater = 1
        Sys = 2
        Comp = 3
        ' The names the forms use for the company data base, where the tables they name are made.
        Company = 3
        SQL = 3
        Local = 3
        MainDB = 3
    End Enum

    Public DFStart As String = String.Empty
    Public DFEnd As String = String.Empty

    Public DFTStart As String = String.Empty
    Public DFTEnd As String = String.Empty


    Public Enum ArCommand
        ''' <summary>
        ''' The members are numbered 0 to 4 in order of declaration, so inserting a member in the
        ''' middle changes the value of every member after it.
        ''' </summary>
        ArCommandNone
        ArCommandAdd
        ArCommandEdit
        ArUpdate
        ArCommandDelete
    End Enum

    Public Enum GridColumnType
        ColText = 1
        ColCombo = 2
        ColChk = 3
    End Enum

    Public Enum LoginStatusType
        LogIn = 0
        LogOut = 1
    End Enum

    Public Enum FormFieldType
        FormField = 1
        columnFiels = 2
        DeleteCheckField = 3
    End Enum

    Public Enum iIsSubMenu
        No = 0
        Yes = 1
    End Enum

    Public Enum iMenuShowHide
        Hide = 0
        Show = 1
    End Enum

    Public Enum FieldData_Type
        YesNo = 0
        Text = 1
        Number = 2
        DateTime = 3
    End Enum

    Enum InOut_Type
        In_Type = 0
        Out_Type = 1
    End Enum

    Enum PaymentMode
        Cash = 0
        Credit = 1
    End Enum

    Enum SqlModeType
        WondowsMode = 0
        MixMode = 1
    End Enum


    ''' <summary>
    ''' Run at the end of the application. It only assigns Nothing and does not dispose any of the
    ''' objects.
    ''' </summary>
    Public Sub RunApplicationEnd()
        ' Any exception is caught and ignored, so the sub never throws, and the assignments after
        ' a failing step are skipped.
        Try
            DsDraftField = Nothing
            DsDraftTmp = Nothing
            DwDraftTmp = Nothing
            DsGlobalMaster = Nothing
            DwUDF = Nothing

            ' These four are declared outside this module; only the references held in them are
            ' cleared here.
            clsComp = Nothing
            clsMn = Nothing

            objFormCol = Nothing
            objDataMani = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ' The weighbridge's name (INI key Weighbridge_Name), stored in each slip's Wb_Id.
    Public sWb_ID As String = ""

    ' Setting defaults and results written as constants by the settings forms.
    Public Const CB_0 As String = "0"
    Public Const CB_1 As String = "1"
    Public Const CC_0 As Integer = 0
    Public Const CB_True As Boolean = True

    ' Audit of one settings save: the tblAudit_Main code (0 until the first changed setting), the
    ' next tblAudit_Detail row number, and the old value of the setting being saved.
    Public iAudit_Pk_Main As Long
    Public iAudit_Sr_No As Integer
    Public iAudit_Old_Value As String = ""

    ' tblSlip.Entry_Type: weight read from the indicator, or typed in.
    Public Enum EntryType
        IsAuto = 0
        IsManual = 1
    End Enum

    ' iUserType: 0 is the administrator, who sees every menu and right.
    Public Enum UserType
        ''' <summary>
        ''' Only 0 has a name, so any other user type number has no member of this enum.
        ''' </summary>
        Administrator = 0
    End Enum

    ' FrmFormHelp.iConType: the data base the help list of second weighment reads (company).
    Public Enum ConnectionType
        ''' <summary>
        ''' Its only member is 3, the same number as DB.Comp, the company data base.
        ''' </summary>
        conTypeSecond_WeightmantEntry = 3
    End Enum

    ' Indicator types of the Flexy indicator setup.
    Public Enum Indicator_Type_Flexy
        ''' <summary>
        ''' Only 0 has a name; other indicator type numbers have no member.
        ''' </summary>
        Variable_String_Length = 0
    End Enum

End Module
End Namespace
