Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The program's start, before the login form opens: the program itself is the caller of
        ''' its library (blnLic_Function_Called_From_Software), and Application_Info.ini beside the
        ''' program holds its settings under section WB_2_11; the program works in company 1, year 1.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Global.UsrRegister.ModVariable.blnLic_Function_Called_From_Software = True
            Global.UsrRegister.ModVariable.Setting_Folder_Path = System.Windows.Forms.Application.StartupPath
            Global.UsrRegister.ModVariable.Setting_Folder_Path_Dev = System.Windows.Forms.Application.StartupPath
            Global.UsrRegister.ModVariable.sSection_Name = "WB_2_11"
            Global.UsrRegister.ModVariable.sSection_Name_DEV = "WB_2_11"
            Global.UsrRegister.ModVariable.sApplication_Name = Application.Info.Title
            Global.UsrRegister.ModVariable.sMSG_Title = Application.Info.Title
            ' The one company and year the program works in.
            Global.UsrRegister.ModVariable.CoCode = 1
            Global.UsrRegister.ModVariable.YearID = 1
        End Sub

    End Class

End Namespace
