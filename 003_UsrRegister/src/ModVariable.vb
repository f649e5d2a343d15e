''' <summary>
''' Shared values of the library. Each Public field is one application-wide value, read by the
''' library's classes and set by the program that uses it (the weighbridge program sets most of them
''' at its start). Fields with no initializer start as 0, False or Nothing until they are set.
''' </summary>
Public Module ModVariable

#Region "Session"
    ''' <summary>
    ''' 0 SQL Server, 1 Access, 2 Oracle, as clsConnection.DataBase_Type. clsConnection picks its
    ''' connector by this value.
    ''' </summary>
    Public pDataBase_Type As Integer
    Public CoCode As Integer
    Public YearID As Integer
    Public UserID As Integer
    Public iUserType As Integer
    ''' <summary>
    ''' The values SQL text uses for a true and a false flag: 1/0 on SQL Server, -1/0 on Access.
    ''' </summary>
    Public TrueValue As String
    Public FalseValue As String
    Public Access_DB_Pass As String
    Public sMSG_Title As String
    Public sApplication_Name As String
    Public iCountry_ID As Integer
#End Region

#Region "Setting files"
    ''' <summary>
    ''' Folder of Application_Info.ini (clsApplicationSetting) and the INI section the program's
    ''' settings and licence keys are kept under.
    ''' </summary>
    Public Setting_Folder_Path As String
    Public sSection_Name As String
    ''' <summary>
    ''' Folder of Application_Info_Dev.ini and its section, for the developer licence of this library.
    ''' </summary>
    Public Setting_Folder_Path_Dev As String
    Public sSection_Name_DEV As String
    ''' <summary>
    ''' Filled once by Register.GetVolumeSerialNumber_New(_DEV); empty until then.
    ''' </summary>
    Public sVolumeSerialNumber As String
    Public sVolumeSerialNumber_Dev As String
#End Region

#Region "User rights"
    Public RightAdd As Boolean
    Public RightEdit As Boolean
    Public RightDelete As Boolean
    Public RightView As Boolean
    ''' <summary>
    ''' The MDI toolbar whose buttons clsUser enables or disables; Nothing until the MDI sets it.
    ''' </summary>
    Public iMDI_ToolStrip As ToolStrip
    ''' <summary>
    ''' The MDI status bar (its "MSG" item shows messages); Nothing until the MDI sets it.
    ''' </summary>
    Public iMDI_Statusbar As StatusStrip
    ''' <summary>
    ''' Set by a form's save checks to stop the add or save in progress; the caller resets it.
    ''' </summary>
    Public HandelCancelEvent As Boolean
#End Region

#Region "Messages and sound"
    Public bln_Active_Suppress_All_Massage As Boolean
    Public bln_Active_Instruction_Sound As Boolean
    Public sSound_Path As String
#End Region

#Region "Licence"
    Public sComp_Name As String
    Public sComp_PlantID As String
    Public sLicense_Validity As String
    Public sLicense_End_Date As String
    Public sLicense_Activation_Date As Date
    Public sNo_Of_Lic As String
    ''' <summary>
    ''' True only once a constructor's Check_Developer_License has let the caller through (the
    ''' program using its own library, or a valid developer licence); clsComPort reads no weight
    ''' while it is False.
    ''' </summary>
    Public blnLic_Function_Called_From_Software As Boolean
    Public Is_CCTV_License_Enable As Boolean
    Public Is_CCTV_Enable As Boolean
    Public Is_SMS_License_Enable As Boolean
    Public Is_GST_License_Enable As Boolean
    Public Is_Batch_License_Enable As Boolean
    Public Is_Multi_WB_License_Enable As Boolean
    Public Is_In_Out_License_Enable As Boolean
    Public Is_Cust_License_Enable As Boolean
    Public Is_Axle_License_Enable As Boolean
    Public Is_Multi_Product_License_Enable As Boolean
    Public Is_VPS_License_Enable As Boolean
    Public Is_Web_Rep_License_Enable As Boolean
    Public Is_Ext6_License_Enable As Boolean
    Public Is_Ext7_License_Enable As Boolean
#End Region

#Region "Weight indicator"
    Public blnActive_Essay_Indicator As Boolean
    ''' <summary>
    ''' Query indicators: texts clsComPort sends to ask for a weight or to lock, unlock or zero it,
    ''' loaded from tblComPort_Setup_Query. The lock/unlock/zero text is sent once and then cleared.
    ''' </summary>
    Public blnActie_Query_Indicator As Boolean
    Public blnActie_Query_Sending_Text_For_Weight_Receive As Boolean
    Public sQuery_Sending_Text_For_Weight_Receive As String
    Public blnActie_Query_Sending_Text_For_Lock_Unlock_Weight As Boolean
    Public sQuery_Sending_Text_For_Lock_Weight As String
    Public sQuery_Sending_Text_For_UnLock_Weight As String
    Public sQuery_Sending_Text_For_Zero_Weight As String
    Public sQuery_Sending_Text_For_Lock_Unloack_Zero_Weight As String
    Public iQuery_Wait_After_Sending_Text As Integer
#End Region

End Module
