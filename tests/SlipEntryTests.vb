Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Weighment entry (ZenmeVo.FrmSlipEntry) through the form's own routines, run from the point
''' after the licence checks (Load / btnSave_Click are not called; SaveData and the calculation
''' handlers are).
''' Message boxes are counted and closed by a timer, as in MeldeRioTests.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SlipEntryTests
    ''' <summary>
    ''' The form under test, built afresh in SetUp and disposed in TearDown, so each test starts
    ''' with new controls and private fields.
    ''' </summary>
    Private frm As ZenmeVo.FrmSlipEntry

    <OneTimeSetUp>
    Public Sub Start_Values()
        ' The folder name carries the process Id, so reruns in the same process reuse it;
        ' CreateDirectory does nothing when the folder already exists.
        Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "wb_slip_" & Process.GetCurrentProcess().Id)
        IO.Directory.CreateDirectory(sDir)
        ' These module variables are process-wide and stay set for every test that follows;
        ' company 1 and year 1 are in place before any form is built.
        UsrRegister.ModVariable.blnLic_Function_Called_From_Software = True
        UsrRegister.ModVariable.Setting_Folder_Path = sDir
        UsrRegister.ModVariable.Setting_Folder_Path_Dev = sDir
        UsrRegister.ModVariable.CoCode = 1
        UsrRegister.ModVariable.YearID = 1
    End Sub

    <SetUp>
    Public Sub New_Form()
        ' Flags that tests switch on are reset before each new form, or they would carry into
        ' later tests. Values not listed here, such as iSupplier_Wt_Deduction_From or the
        ' round-deduction settings, keep whatever an earlier test left.
        ZenmeVo.ModNet_Printing.sFormat = "0"
        ZenmeVo.ModVariable.sDed_Wt_Format = "0.00"
        ZenmeVo.ModVariable.blnActive_Carton_Weight_Deduction_Facility = False
        ZenmeVo.ModVariable.blnActive_Make_Net_Weight_Always_Positive = False
        ZenmeVo.ModVariable.blnActive_Price_And_Amount_Facility = False
        ZenmeVo.ModVariable.blnActive_Bardan_Weight_Deduction_Facility = False
        ZenmeVo.ModVariable.blnActive_Bardan_Qty_Per_Bardan_Wt = False
        frm = New ZenmeVo.FrmSlipEntry()
    End Sub

    <TearDown>
    Public Sub Close_Form()
        frm.Dispose()
    End Sub

    ''' <summary>The message boxes closed by Close_Boxes.</summary>
    Private iBoxes As Integer

    ''' <summary>A test timer's tick: closes the open message boxes and counts them in iBoxes.</summary>
    Private Sub Close_Boxes(ByVal sender As Object, ByVal e As EventArgs)
        ' ToList copies OpenForms first, because closing a form removes it from the live
        ' collection during the loop. Every open form is counted, not only message boxes.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            iBoxes += 1 : f.Close()
        Next
    End Sub

    Private Function Ctl(ByVal sName As String) As Control
        ' Searching all children reaches controls inside panels; indexing the empty result throws
        ' when no control has that name.
        Return frm.Controls.Find(sName, True)(0)
    End Function

    Private Function CallPrivate(ByVal sName As String, ParamArray args() As Object) As Object
        ' Returns the private method's result boxed, or Nothing for a Sub; an exception inside the
        ' method arrives wrapped in a TargetInvocationException.
        Return GetType(ZenmeVo.FrmSlipEntry).GetMethod(sName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, args)
    End Function

    Private Sub SetField(ByVal sName As String, ByVal oValue As Object)
        GetType(ZenmeVo.FrmSlipEntry).GetField(sName, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, oValue)
    End Sub

    <Test>
    Public Sub Net_Is_Gross_Less_Tare()
        ' Only the Text setters run here, so the form's change handlers must recalculate the net
        ' on their own: 20000 - 8000 = 12000.
        Ctl("txtGrossWt").Text = "20000"
        Ctl("txtTareWt").Text = "8000"
        Assert.That(Ctl("txtNetWt").Text, [Is].EqualTo("12000"))
    End Sub

    <Test>
    Public Sub Carton_Weight_Comes_Off_The_Net()
        ZenmeVo.ModVariable.blnActive_Carton_Weight_Deduction_Facility = True
        ' The carton weight is entered before the weights and still comes off: 20000 - 8000 - 150
        ' = 11850.
        Ctl("txtCarton_Wt").Text = "150"
        Ctl("txtGrossWt").Text = "20000"
        Ctl("txtTareWt").Text = "8000"
        Assert.That(Ctl("txtNetWt").Text, [Is].EqualTo("11850"))
    End Sub

    <Test>
    Public Sub Carton_Weight_Cleared_Gives_The_Net_Back()
        ZenmeVo.ModVariable.blnActive_Carton_Weight_Deduction_Facility = True
        Ctl("txtGrossWt").Text = "20000"
        Ctl("txtTareWt").Text = "8000"
        Ctl("txtCarton_Wt").Text = "150"
        ' Going back to 0 must give 12000 again, so the net has to be rebuilt from gross and tare
        ' rather than from the net already reduced.
        Ctl("txtCarton_Wt").Text = "0"
        Assert.That(Ctl("txtNetWt").Text, [Is].EqualTo("12000"))
    End Sub

    <Test>
    Public Sub Negative_Net_Swaps_Gross_And_Tare()
        ' With this private field set, a tare above the gross (15000 > 12000) must be swapped into
        ' the gross, leaving net 15000 - 12000 = 3000.
        SetField("isDisable_Net_Weight_Negative_Indication", True)
        Ctl("txtGrossWt").Text = "12000"
        Ctl("txtTareWt").Text = "15000"
        CallPrivate("Check_Nett_IsMinus")
        Assert.That(Ctl("txtGrossWt").Text, [Is].EqualTo("15000"))
        Assert.That(Ctl("txtTareWt").Text, [Is].EqualTo("12000"))
        Assert.That(Ctl("txtNetWt").Text, [Is].EqualTo("3000"))
    End Sub

    <Test>
    Public Sub Bag_Deduction_Gives_Final_Weight_Never_Below_Zero()
        ZenmeVo.ModVariable.blnActive_Bardan_Qty_Per_Bardan_Wt = True
        ' 40 bags x 0.5 = 20 off a net of 10000 gives 9980. With a net of 10, the same 20 would
        ' give -10, and the result must be held at 0.
        Ctl("txtNetWt").Text = "10000"
        Ctl("txtBardan_Qty").Text = "40"
        Ctl("txtBardan_Wt").Text = "0.5"
        CallPrivate("Check_Deduction_Weight")
        Assert.That(Val(Ctl("txtFinal_Weight_After_Deduction").Text), [Is].EqualTo(9980))
        Ctl("txtNetWt").Text = "10"
        CallPrivate("Check_Deduction_Weight")
        Assert.That(Val(Ctl("txtFinal_Weight_After_Deduction").Text), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub Supplier_Difference_From_Net_Or_Divided()
        Ctl("txtNetWt").Text = "10000"
        Ctl("txtSupplier_Wt").Text = "9950"
        ' Mode 1 gives net less supplier weight, 10000 - 9950 = 50. The same inputs under mode 3
        ' must give 1, the divided case in the test's name.
        ZenmeVo.ModVariable.iSupplier_Wt_Deduction_From = 1
        CallPrivate("Check_Supplier_Deduction_Weight")
        Assert.That(Val(Ctl("txtSupplier_Wt_Diffrence").Text), [Is].EqualTo(50))
        ZenmeVo.ModVariable.iSupplier_Wt_Deduction_From = 3
        CallPrivate("Check_Supplier_Deduction_Weight")
        Assert.That(Val(Ctl("txtSupplier_Wt_Diffrence").Text), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub Deduction_Percent_Rounds_Up_To_The_Step()
        ZenmeVo.ModVariable.blnActive_Round_Deduction = True
        ZenmeVo.ModVariable.iRound_Deduction_Weight = 10
        Ctl("txtNetWt").Text = "12345"
        Ctl("txtDeduction_Per").Text = "2.5"
        ' The Enter key triggers the deduction: 12345 x 2.5% = 308.625, rounded up to the next
        ' multiple of 10, gives 310.
        CallPrivate("txtDeduction_Per_KeyDown", Ctl("txtDeduction_Per"), New KeyEventArgs(Keys.Enter))
        Assert.That(Val(Ctl("txtDeduction_Wt").Text), [Is].EqualTo(310))
        ' Step 5: 308.62 and 303.xx go up to the next multiple of 5.
        ZenmeVo.ModVariable.iRound_Deduction_Weight = 5
        CallPrivate("txtDeduction_Per_KeyDown", Ctl("txtDeduction_Per"), New KeyEventArgs(Keys.Enter))
        Assert.That(Val(Ctl("txtDeduction_Wt").Text), [Is].EqualTo(310))
        ' 12345 x 2.46% = 303.687, rounded up with step 5, gives 305.
        Ctl("txtDeduction_Per").Text = "2.46"
        CallPrivate("txtDeduction_Per_KeyDown", Ctl("txtDeduction_Per"), New KeyEventArgs(Keys.Enter))
        Assert.That(Val(Ctl("txtDeduction_Wt").Text), [Is].EqualTo(305))
    End Sub

    <Test>
    Public Sub Save_Without_Vehicle_Is_Refused_When_Vehicle_Is_Mandatory()
        ' The blank vehicle must raise exactly one box and the filled one none. The flag is
        ' shared, so Finally clears it even when an assertion fails.
        ZenmeVo.ModField_Label.bln_Vehicle_Is_Mandetory = True
        iBoxes = 0
        Try
            ' A Windows Forms timer ticks on the STA thread while a modal box pumps messages, so
            ' it can close the box that Check_Mendetory_Field opens.
            Using tmr As New Timer With {.Interval = 300}
                AddHandler tmr.Tick, AddressOf Close_Boxes
                tmr.Start()
                Ctl("cmbVehicle").Text = ""
                Assert.That(CallPrivate("Check_Mendetory_Field"), [Is].False)
                Ctl("cmbVehicle").Text = "GJ01AB1234"
                Assert.That(CallPrivate("Check_Mendetory_Field"), [Is].True)
            End Using
        Finally
            ZenmeVo.ModField_Label.bln_Vehicle_Is_Mandetory = False
        End Try
        Assert.That(iBoxes, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub Only_A_Blank_Mandatory_Flexi_Field_Stops_The_Save()
        ' Token is mandatory and Remark optional. Each panel text box names its field before the
        ' "~" in its Tag.
        Dim dtUDF As New DataTable("tblUDF")
        dtUDF.Columns.Add("UDF_Name")
        dtUDF.Columns.Add("IsMendetory", GetType(Boolean))
        dtUDF.Rows.Add("Token", True)
        dtUDF.Rows.Add("Remark", False)
        ZenmeVo.ModVariable.DwUDF.Table = dtUDF
        ' Remark stays blank but is optional, so the first check passes. Blanking Token must then
        ' fail with a single box.
        Dim txtToken As New TextBox With {.Tag = "Token~1", .Text = "T1"}
        Ctl("pnlFlexi_Field").Controls.Add(txtToken)
        Ctl("pnlFlexi_Field").Controls.Add(New TextBox With {.Tag = "Remark~2"})
        iBoxes = 0
        Try
            Using tmr As New Timer With {.Interval = 300}
                AddHandler tmr.Tick, AddressOf Close_Boxes
                tmr.Start()
                Assert.That(CallPrivate("Check_Mendetory_Flexi_Field"), [Is].True)
                txtToken.Text = ""
                Assert.That(CallPrivate("Check_Mendetory_Flexi_Field"), [Is].False)
            End Using
        Finally
            ' The filter is cleared and the table detached, so later tests see no flexi fields.
            ZenmeVo.ModVariable.DwUDF.RowFilter = ""
            ZenmeVo.ModVariable.DwUDF.Table = Nothing
        End Try
        Assert.That(iBoxes, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub Capture_After_Manual_Back_To_Auto_Takes_The_Indicator_Reading()
        ZenmeVo.ModVariable.bln_Disable_Password_Protection = True
        Try
            ' Reads the private port object and plants a reading. Timer1_Tick is then called by
            ' hand so the form takes the reading in as it would from a live indicator.
            CType(GetType(ZenmeVo.FrmSlipEntry).GetField("Com1", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), UsrRegister.clsComPort).iNewWeigh = "12500"
            CallPrivate("Timer1_Tick", Nothing, EventArgs.Empty)
            ' Switching to manual and back to auto before Store in Add mode must still leave the
            ' indicator's 12500 in the gross.
            CType(Ctl("opsManual"), RadioButton).Checked = True
            CType(Ctl("opsAuto"), RadioButton).Checked = True
            SetField("iCommand", ZenmeVo.ArCommand.ArCommandAdd)
            CallPrivate("btnStore_Click", Nothing, EventArgs.Empty)
            Assert.That(Ctl("txtGrossWt").Text, [Is].EqualTo("12500"))
        Finally
            ZenmeVo.ModVariable.bln_Disable_Password_Protection = False
        End Try
    End Sub

    <Test>
    Public Sub Closed_Manual_Tare_Prompt_Keeps_The_Tare()
        ' F8 with manual tare on opens FrmManual_Wt. The timer closes only that form, as a
        ' cancelled prompt, and the 8000 typed before must remain.
        ZenmeVo.ModVariable.bln_Enable_Manual_Tare_Entry = True
        Try
            Ctl("txtTareWt").Text = "8000"
            Using tmr As New Timer With {.Interval = 300}
                AddHandler tmr.Tick, Sub()
                                         For Each f As Form In Application.OpenForms.OfType(Of ZenmeVo.FrmManual_Wt)().ToList()
                                             f.Close()
                                         Next
                                     End Sub
                tmr.Start()
                CallPrivate("FrmSlipEntry_KeyDown", frm, New KeyEventArgs(Keys.F8))
            End Using
            Assert.That(Ctl("txtTareWt").Text, [Is].EqualTo("8000"))
        Finally
            ' Reset in Finally, because the flag is module state shared with the other tests.
            ZenmeVo.ModVariable.bln_Enable_Manual_Tare_Entry = False
        End Try
    End Sub

End Class
