' Copies the form's report settings into a FastReport report's named parameters: company name and
' address as headings, the current filter text, user-defined field captions with their visibility
' flags, number formatting, gross and tare captions, and localized weight and time captions. The
' captions and flags come from shared modules and form fields, so they must be set before this
' runs. Success or failure is returned as a Boolean instead of being thrown.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System.Net.Mail

Namespace ZenmeVo
    Partial Public Class FrmQuery_Report
        Inherits System.Windows.Forms.Form

#Region "Set_Report_Parameter"
        ''' <summary>
        ''' Returns True only after every parameter has been set. A Nothing caption makes Replace
        ''' throw, and that stops the remaining assignments and leaves the report partly filled.
        ''' </summary>
        Private Function Set_Report_Parameter(ByVal report As FastReport.Report) As Boolean

            Try
                report.SetParameterValue("CoName", clsComp.pCompNm)
                report.SetParameterValue("MainHeading", clsComp.pCompAdd)
                report.SetParameterValue("SubHeading", sFilter)
                report.SetParameterValue("sTicketNO_Text", ModSMS_Email.sSMS_Ticket_No_Lbl)
                ' Underscores in a stored caption become spaces, so "Item_Name" prints as "Item
                ' Name".
                report.SetParameterValue("sItem_Text", ModField_Label.sItem_Text.Replace("_", " "))
                ' The report gets visibility flags as 1 or 0 instead of Boolean, and every
                ' Is_..._Visible parameter below uses the same mapping.
                report.SetParameterValue("Is_Item_Name_Visible", IIf(ModField_Label.bln_Item_IsVisible = True, 1, 0))
                report.SetParameterValue("sParty_Text", ModField_Label.sParty_Text.Replace("_", " "))
                report.SetParameterValue("Is_Party_Name_Visible", IIf(ModField_Label.bln_Party_IsVisible = True, 1, 0))
                report.SetParameterValue("sSupplier_Text", ModField_Label.sSupplier_Text.Replace("_", " "))
                report.SetParameterValue("Is_Supplier_Name_Visible", IIf(ModField_Label.bln_Supplier_IsVisible = True, 1, 0))
                report.SetParameterValue("sVehicle_Text", ModField_Label.sVehicle_Text.Replace("_", " "))
                report.SetParameterValue("Is_Vehicle_Name_Visible", IIf(ModField_Label.bln_Vehicle_IsVisible = True, 1, 0))
                report.SetParameterValue("sCharges_Text", ModField_Label.sCharges_Text.Replace("_", " "))
                report.SetParameterValue("Is_Charges_Visible", IIf(ModField_Label.bln_Charges_IsVisible = True, 1, 0))
                report.SetParameterValue("sField01_Text", ModField_Label.sField01_Text.Replace("_", " "))
                report.SetParameterValue("Is_Field01_Name_Visible", IIf(ModField_Label.bln_Field01_IsVisible = True, 1, 0))
                report.SetParameterValue("sField02_Text", ModField_Label.sField02_Text.Replace("_", " "))
                report.SetParameterValue("Is_Field02_Name_Visible", IIf(ModField_Label.bln_Field02_IsVisible = True, 1, 0))
                report.SetParameterValue("sField03_Text", ModField_Label.sField03_Text.Replace("_", " "))
                report.SetParameterValue("Is_Field03_Name_Visible", IIf(ModField_Label.bln_Field03_IsVisible = True, 1, 0))
                report.SetParameterValue("sField04_Text", ModField_Label.sField04_Text.Replace("_", " "))
                report.SetParameterValue("Is_Field04_Name_Visible", IIf(ModField_Label.bln_Field04_IsVisible = True, 1, 0))
                report.SetParameterValue("sField05_Text", ModField_Label.sField05_Text.Replace("_", " "))
                report.SetParameterValue("Is_Field05_Name_Visible", IIf(ModField_Label.bln_Field05_IsVisible = True, 1, 0))
                report.SetParameterValue("sField06_Text", ModField_Label.sField06_Text.Replace("_", " "))
                report.SetParameterValue("Is_Field06_Name_Visible", IIf(ModField_Label.bln_Field06_IsVisible = True, 1, 0))
                report.SetParameterValue("sPcs_Text", ModField_Label.sPcsText.Replace("_", " "))
                report.SetParameterValue("Is_Pcs_Visible", IIf(ModField_Label.bln_Pcs_IsVisible = True, 1, 0))
                report.SetParameterValue("Is_Manual", IIf(blnActive_Manual_Entry_Indication_In_Reports = True, 1, 0))
                report.SetParameterValue("IsDateVisible", IIf(ModField_Label.blnDateIsVisible = True, 1, 0))
                ' The decimal-place count goes to the report as text, not as a number.
                report.SetParameterValue("sDecimal_Point", "" & iDecimal_Point & "")
                report.SetParameterValue("sFormat", sFormat)
                ' An empty sGross_Label keeps the fixed caption "Gross Wt", and any other value
                ' uses Change_Gross_Tare_Label. IIf evaluates both arms, so that helper runs even
                ' when the label is empty. If it fails, the Catch below handles it. The next three
                ' lines follow the same pattern.
                report.SetParameterValue("sGross_Wt", IIf(sGross_Label = "", "Gross Wt", ModFunction.Change_Gross_Tare_Label("Gross Weight")))
                report.SetParameterValue("sTare_Wt", IIf(sTare_Label = "", "Tare Wt", ModFunction.Change_Gross_Tare_Label("Tare Weight")))
                report.SetParameterValue("sGross_Dt", IIf(sGross_Label = "", "Gross Dt", ModFunction.Change_Gross_Tare_Label("Gross Date")))
                report.SetParameterValue("sTare_Dt", IIf(sTare_Label = "", "Tare Dt", ModFunction.Change_Gross_Tare_Label("Tare Date")))
                ' These captions are resource lookups wrapped in single quotes, so a value of Net
                ' Wt reaches the report as 'Net Wt'.
                report.SetParameterValue("sNet_Wt", "'" & ResourceString("sNet_Wt", False) & "'")
                report.SetParameterValue("sGr_Time", "'" & ResourceString("sGr_Time", False) & "'")
                report.SetParameterValue("sTr_Time", "'" & ResourceString("sTr_Time", False) & "'")
                Return True
            Catch ex As Exception
                ' The error is shown to the user here and is not rethrown, so callers must check
                ' the return value.
                MsgBox(ex.Message)
                Return False
            End Try
        End Function
#End Region

    End Class
End Namespace
