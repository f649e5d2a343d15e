Option Explicit On
Imports UsrRegister
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Namespace SampleApp
''' <summary>
''' Holds a list of field descriptors in ObjMain and drives a data-entry form from them. Items with
''' pFormFieldType 1 are bound to form controls, 2 to grid columns and 3 to delete checks. The same
''' list is used to copy values between controls and the rows of DwNaviMain, to move between records
''' by key through DsPos, and to build the SQL text for insert, update, delete and audit. The events
''' are raised only through the On_ methods, so outside code that drives the save or delete steps
''' calls those to notify handlers.
''' </summary>
Friend Class clsMain
    Implements ICollectionEx

    ''' <summary>
    ''' Scratch query text shared by GetMainWhr, GetSubWhr, FillNaviGator and CheckDuplicate; each
    ''' of them overwrites it and reads it only right after building it, so no value carries over
    ''' between calls.
    ''' </summary>
    Private sQry As String
    ''' <summary>
    ''' The events carry no arguments, so a handler learns only that a step began or ended and must
    ''' read state such as PkVal from this object itself.
    ''' </summary>
    Public Event Begin_Add()
    Public Event Begin_Save()
    Public Event Begin_Edit()
    Public Event Begin_Delete()
    Public Event End_Save()
    Public Event End_ADD()
    Public Event End_Delete()
    Public Event After_Record_Moved()
    ''' <summary>
    ''' Kept as Object but cast to DataGridView wherever it is used; when it is Nothing, the grid
    ''' steps in GetRecordPos, DeleteRecord, MakeInsertString and MakeUpdateString are all skipped.
    ''' </summary>
    Private m_GridName As Object
    Private m_ToolBar As Object
    ''' <summary>
    ''' Passed to every RecordExist and FillDataTable call; RunOnes replaces 0 with 3 at
    ''' construction.
    ''' </summary>
    Private m_FormConectionType As Integer
    Private m_FkNm As String
    ''' <summary>
    ''' Zero-based row index into table 0 of DsPos, not a key value; GetRecordPos starts from it and
    ''' writes the clamped result back.
    ''' </summary>
    Private m_iPos As Integer
    Private m_PKNm As String
    Private m_SubTblPkName As String
    ''' <summary>
    ''' Besides any value set from outside, MakeInsertStringForGrid overwrites this with a fresh
    ''' GetKey value for each grid row, so after that call it holds the key given to the last row;
    ''' DeleteRecord compares against it for delete checks of type 2.
    ''' </summary>
    Private m_FkVal As Integer
    ''' <summary>
    ''' Key of the record shown in the controls; GetRecordPos sets it from DsPos and
    ''' MakeInsertString from GetKey. A value of 0 means no current record: DeleteRecord returns at
    ''' once and GetRecordPos stops before filling controls.
    ''' </summary>
    Private m_PkVal As Integer
    ''' <summary>
    ''' The full select used to load DwNaviMain; FillNaviGator also cuts its Where part out and
    ''' reuses it for the key list.
    ''' </summary>
    Private m_SearchQry As String
    Private m_MainQuery As String
    Private m_SubQuery As String
    Private m_SubTblNm As String
    Private m_MainTblNm As String
    ''' <summary>
    ''' Object-typed slot behind pDsPos; FillNaviGator stores the key DataSet here and GetRecordPos
    ''' and RecordCuruntPosition read it back with CType.
    ''' </summary>
    Private m_DsPos As Object
    ''' <summary>
    ''' Object-typed slot behind pDsNaviMain; FillNaviGator stores the DataView here, not the
    ''' DataSet.
    ''' </summary>
    Private m_DsNaviMain As Object
    Private m_RightSave As Boolean
    Private m_RightDelete As Boolean
    Private m_RightEdit As Boolean
    Private m_RightAdd As Boolean
    Private DsNaviMain As DataSet 'Data Set For Showing In navi
    Private DsPos As DataSet 'Pk Val Store In DataSet For Move FirstPrevious,Last AndNext
    ''' <summary>
    ''' Its RowFilter is set only for the time needed to read one record and is put back to ""
    ''' afterwards, so between calls the view shows every row loaded by SearchQry.
    ''' </summary>
    Private DwNaviMain As DataView 'View For Crating Fitter
    Private ObjMain As CollectionClass 'colection Class Creat

    ''' <summary>
    ''' ObjMain must exist before any Add, AddCol or AddDeleteCheck call, since they all add to it.
    ''' An exception here is logged, not thrown, so the object can still be returned with fields
    ''' left as Nothing.
    ''' </summary>
    Sub New()
        Try
            ObjMain = New CollectionClass
            RunOnes()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
               System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
               ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the two empty DataSets so that the Tables.Clear calls in FillNaviGator have objects
    ''' to work on even on the first load; a connection type already set to something other than 0
    ''' is kept.
    ''' </summary>
    Private Sub RunOnes()
        Try
            If FormConectionType = 0 Then
                FormConectionType = 3
            End If
            DsNaviMain = New DataSet
            DsPos = New DataSet
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
               System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
               ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Each of these wrappers exists because a Visual Basic event can be raised only from inside
    ''' the class that declares it; outside code calls the wrapper to fire the matching event.
    ''' </summary>
    Sub On_Begin_Add()
        RaiseEvent Begin_Add()
    End Sub
    Sub On_Begin_Save()
        RaiseEvent Begin_Save()
    End Sub
    Sub On_Begin_Edit()
        RaiseEvent Begin_Edit()
    End Sub
    Sub On_Begin_Delete()
        RaiseEvent Begin_Delete()
    End Sub
    Sub On_End_Save()
        RaiseEvent End_Save()
    End Sub
    Sub On_End_ADD()
        RaiseEvent End_ADD()
    End Sub
    Sub On_End_Delete()
        RaiseEvent End_Delete()
    End Sub

    Sub On_After_Record_Moved()
        RaiseEvent After_Record_Moved()
    End Sub

    ''' <summary>
    ''' The index is 1-based, matching the loops below that run from 1 to ObjMain.Count, and it is a
    ''' Short, so those loops convert their Integer counter. On failure it logs and returns Nothing;
    ''' a caller that then reads a member of the result throws inside its own Try block.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Short) As UsrRegister.clsFieldProparty
        Get
            Try
                Item = CType(ObjMain.Item(Index), UsrRegister.clsFieldProparty)
            Catch ex As Exception
                Item = Nothing
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
                  System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
                  ex.Message, ex.Source, BtMsgType.BtError, True)
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Looks up a form descriptor by the key given to AddForm; a missing key is logged and yields
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property FormItem(ByVal Index As String) As UsrRegister.ClsFormProparty
        Get
            Try
                FormItem = CType(ObjMain.FormItem(Index), ClsFormProparty)
            Catch ex As Exception
                FormItem = Nothing
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
                  System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
                  ex.Message, ex.Source, BtMsgType.BtError, True)
            End Try
        End Get
    End Property

    Public Property FormConectionType() As Integer
        'Store Form Connection Type 
        Get
            FormConectionType = m_FormConectionType
        End Get
        Set(ByVal Value As Integer)
            m_FormConectionType = Value
        End Set
    End Property
    Property PkNm() As String 'Primary key Name 
        Get
            PkNm = m_PKNm
        End Get
        Set(ByVal Value As String)
            m_PKNm = Value
        End Set
    End Property

    Property FkNm() As String 'Forien Key Name
        Get
            FkNm = m_FkNm
        End Get
        Set(ByVal Value As String)
            m_FkNm = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this property is what loads data. An empty string shows a message and loads nothing,
    ''' but it is still stored, so FillNaviGator run later sees an empty query. Any other value
    ''' reloads DsPos and DwNaviMain and puts the global Command into add mode. PkNm and MainTblNm
    ''' must be set first, because FillNaviGator builds the key query from them.
    ''' </summary>
    Property SearchQry() As String 'Data Search Query Store Function 
        Get

            SearchQry = m_SearchQry
        End Get
        Set(ByVal Value As String)
            Try
                m_SearchQry = Value
                If Value = "" Then
                    MsgBox("Search Query Not Found ...", MsgBoxStyle.OkOnly)
                Else
                    FillNaviGator()
                    Command = ArCommand.ArCommandAdd
                End If
            Catch ex As Exception
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
                System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
                ex.Message, ex.Source, BtMsgType.BtError, True)
            End Try

        End Set
    End Property

    Private Property SubQuery() As String
        Get
            SubQuery = m_SubQuery
        End Get
        Set(ByVal Value As String)
            m_SubQuery = Value
        End Set
    End Property

    Private Property MainQuery() As String
        Get
            MainQuery = m_MainQuery
        End Get
        Set(ByVal Value As String)
            m_MainQuery = Value
        End Set
    End Property

    ''' <summary>
    ''' Read by GetRecordPos whenever it is given no position, so First, Next, Previous and Last all
    ''' count from this index.
    ''' </summary>
    Public Property iPos() As Integer 'Store Record Current Position
        Get
            iPos = m_iPos
        End Get
        Set(ByVal Value As Integer)
            m_iPos = Value
        End Set
    End Property

    ''' <summary>
    ''' Also shown in the status bar of FrmSlipEntry whenever GetRecordPos or MakeInsertString
    ''' changes it.
    ''' </summary>
    Public Property PkVal() As Integer
        Get
            PkVal = m_PkVal
        End Get
        Set(ByVal Value As Integer)
            m_PkVal = Value
        End Set
    End Property
    Public Property FkVal() As Integer
        Get
            FkVal = m_FkVal
        End Get
        Set(ByVal Value As Integer)
            m_FkVal = Value
        End Set
    End Property

    Public Property MainTblNm() As String
        'Store Form Main Table Name 
        Get
            MainTblNm = m_MainTblNm
        End Get
        Set(ByVal Value As String)
            m_MainTblNm = Value
        End Set
    End Property

    ''' <summary>
    ''' Name of the detail table fed by the grid; GetRecordPos, MakeInsertString and
    ''' MakeUpdateString touch the grid only when this is non-empty and GridName is set.
    ''' </summary>
    Public Property SubTblNm() As String
        'Store Form Sub Table Name and Grid View Table Name

        Get
            SubTblNm = m_SubTblNm
        End Get
        Set(ByVal Value As String)
            m_SubTblNm = Value
        End Set
    End Property
    ''' <summary>
    ''' Column of the detail table that receives the per-row key drawn from GetKey in
    ''' MakeInsertStringForGrid.
    ''' </summary>
    Public Property SubTblPkName() As String
        'Store Form Sub Table Name and Grid View Table Name

        Get
            SubTblPkName = m_SubTblPkName
        End Get
        Set(ByVal Value As String)
            m_SubTblPkName = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the DataView built by FillNaviGator, so a caller reading it gets a view, not a
    ''' DataSet.
    ''' </summary>
    Property pDsNaviMain() As Object

        Get
            pDsNaviMain = m_DsNaviMain
        End Get
        Set(ByVal Value As Object)
            m_DsNaviMain = Value
        End Set
    End Property

    Property pDsPos() As Object

        Get
            pDsPos = m_DsPos
        End Get
        Set(ByVal Value As Object)
            m_DsPos = Value
        End Set
    End Property
    Public Property RightAdd() As Boolean 'Property of Port(Count) Store
        Get
            RightAdd = m_RightAdd
        End Get
        Set(ByVal Value As Boolean)
            m_RightAdd = Value
        End Set
    End Property

    Public Property RightEdit() As Boolean 'Property of Port(Count) Store
        Get
            RightEdit = m_RightEdit
        End Get
        Set(ByVal Value As Boolean)
            m_RightEdit = Value
        End Set
    End Property
    Public Property RightDelete() As Boolean 'Property of Port(Count) Store
        Get
            RightDelete = m_RightDelete
        End Get
        Set(ByVal Value As Boolean)
            m_RightDelete = Value
        End Set
    End Property

    Public Property RightSave() As Boolean 'Property of Port(Count) Store
        Get
            RightSave = m_RightSave
        End Get
        Set(ByVal Value As Boolean)
            m_RightSave = Value
        End Set
    End Property

    ''' <summary>
    ''' The grid columns are built from the field list at the moment this is set, so every AddCol
    ''' call must come before it; columns registered later get no grid column unless CreateGrid is
    ''' called again.
    ''' </summary>
    Public Property GridName() As Object 'Grid view Form Name (Data GridView)
        Get
            GridName = m_GridName
        End Get
        Set(ByVal Value As Object)
            Try
                m_GridName = Value
                If Not m_GridName Is Nothing Then
                    'Call Grid Print Function
                    CreateGrid(ObjMain)
                End If
            Catch ex As Exception
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
                System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
                ex.Message, ex.Source, BtMsgType.BtError, True)
            End Try
        End Set
    End Property

    Public Property ToolBar() As Object 'Tool Bar Store For Form 
        Get
            ToolBar = m_ToolBar
        End Get
        Set(ByVal Value As Object)
            m_ToolBar = Value
        End Set
    End Property

    ''' <summary>
    ''' Registers a field bound to a control (pFormFieldType 1). UpdateFld puts it into
    ''' MakeUpdateString and Make_Audit_String, SaveFld into MakeInsertString. ComboValueType picks
    ''' what a ComboBox stands for: 0 SelectedValue, 1 SelectedIndex, 2 Text. The SqlDbType is kept
    ''' as its numeric text, for example CStr(SqlDbType.Int) gives "8", and later compared against
    ''' the enum again.
    ''' </summary>
    Public Sub Add(ByVal TblName As String, ByVal FldName As String, ByVal DataType As System.Data.SqlDbType, _
      Optional ByVal ControlName As Object = Nothing, Optional ByVal CheckDuplicate As Boolean = False, Optional ByVal UpdateFld As Boolean = True, _
      Optional ByVal SaveFld As Boolean = True, Optional ByVal CheckEmpty As Boolean = False, Optional ByVal ComboValueType As Integer = 0, _
      Optional ByVal CmbTableName As String = "", Optional ByVal CmbDisplayMember As String = "", Optional ByVal CmbValueMember As String = "", _
      Optional ByVal cmbWhereCondition As String = "", Optional ByVal ReplaceQuataString As Boolean = True)
        Try

            Dim tmpClass As New clsFieldProparty
            tmpClass.pFormFieldType = 1
            tmpClass.pTblName = TblName
            tmpClass.pFldName = FldName
            tmpClass.pDataType = CStr(DataType)
            tmpClass.pControlNm = ControlName
            tmpClass.pReplaceStr = ReplaceQuataString
            tmpClass.pCheckDuplicate = CheckDuplicate
            tmpClass.pUpdatFld = UpdateFld
            tmpClass.pSaveFld = SaveFld
            tmpClass.pCheckEmpty = CheckEmpty
            tmpClass.pComboValueType = ComboValueType
            tmpClass.pCmbTabelNm = CmbTableName
            tmpClass.pCmbValueMember = CmbValueMember
            tmpClass.pCmbDisplayMember = CmbDisplayMember
            tmpClass.pCmbWhereCondition = cmbWhereCondition
            ObjMain.Add(tmpClass)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
               System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
               ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Registers a grid column (pFormFieldType 2). ColType 1 is a text column, 2 a combo column and
    ''' 3 a checkbox column, as read by CreateGrid and RefreshGridData. ColName is used at once as
    ''' the grid column name, the DwNaviMain column and the detail-table column, so all three must
    ''' match. pComboValueType is always set to 3 for columns.
    ''' </summary>
    Public Sub AddCol(ByVal ColType As Integer, ByVal ColName As String, _
        ByVal ColHeaderText As String, ByVal ColWidth As Integer, ByVal DataType As System.Data.SqlDbType, _
        Optional ByVal CheckDuplicate As Boolean = False, _
        Optional ByVal SaveFld As Boolean = True, Optional ByVal CheckEmpty As Boolean = False, _
        Optional ByVal CmbTableName As String = "", Optional ByVal CmbDisplayMember As String = "", Optional ByVal CmbValueMember As String = "", _
        Optional ByVal cmbWhereCondition As String = "", Optional ByVal cmbList As String = "")
        Try
            Dim tmpClass As New clsFieldProparty
            tmpClass.pFormFieldType = 2
            tmpClass.pFldName = ColName
            tmpClass.pColType = ColType
            tmpClass.pColHeaderText = ColHeaderText
            tmpClass.pColWidth = ColWidth
            tmpClass.pDataType = CStr(DataType)
            tmpClass.pCheckDuplicate = CheckDuplicate
            tmpClass.pSaveFld = SaveFld
            tmpClass.pCheckEmpty = CheckEmpty
            tmpClass.pCmbTabelNm = CmbTableName
            tmpClass.pCmbValueMember = CmbValueMember
            tmpClass.pCmbDisplayMember = CmbDisplayMember
            tmpClass.pCmbWhereCondition = cmbWhereCondition
            tmpClass.pCmbList = cmbList
            tmpClass.pComboValueType = 3
            ObjMain.Add(tmpClass)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
               System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
               ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Registers a check that DeleteRecord runs before deleting: with PkFkType 1 it looks for FldNm
    ''' equal to PkVal in TblNm, with 2 for FldNm equal to FkVal. Any other value stores a check
    ''' that DeleteRecord skips.
    ''' </summary>
    Public Sub AddDeleteCheck(ByVal TblNm As String, ByVal FldNm As String, _
        Optional ByVal PkFkType As Integer = 1)
        Try
            Dim tmpClass As New clsFieldProparty
            tmpClass.pFormFieldType = 3
            tmpClass.pFldName = FldNm
            tmpClass.pTblName = TblNm
            tmpClass.pDeleteForPkFk = PkFkType
            ObjMain.Add(tmpClass)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
               System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
               ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' The descriptor is stored under FormKey as its collection key, which is how FormItem finds it
    ''' again; CInt(CStr(FormKey)) gives back the same integer.
    ''' </summary>
    Public Sub AddForm(ByVal FormName As Object, ByVal FormKey As Integer, _
      Optional ByVal IsMdi As Boolean = True, Optional ByVal IsModel As Boolean = False, Optional ByVal FrmObj As Object = Nothing)
        Try
            Dim tmpClass As New ClsFormProparty
            tmpClass.pFormNm = CStr(FormName)
            tmpClass.pFormKey = CInt(CStr(FormKey))
            tmpClass.pIsModel = IsModel

            tmpClass.pIsMdi = IsMdi

            ObjMain.Add(tmpClass, FormKey)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
              System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
              ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the whole list, so fields, grid columns, delete checks and forms must all be
    ''' registered again afterwards.
    ''' </summary>
    Public Sub Clear()
        Try
            ObjMain.Clear()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Public Sub Remove(ByRef Index As Object) Implements ICollectionEx.Remove
        Try
            ObjMain.Remove(Index)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
                System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
                ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub


    Private Sub Add(ByRef newObj As Object, Optional ByRef Key As Object = Nothing, Optional ByRef Before As Object = Nothing, Optional ByRef After As Object = Nothing) Implements ICollectionEx.Add

    End Sub

    ''' <summary>
    ''' Same effect as Clear, reached through the ICollectionEx interface.
    ''' </summary>
    Public Sub Interface_Clear() Implements ICollectionEx.Clear
        Try
            ObjMain.Clear()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' On an error it logs and returns 0, the default Integer, so loops built on it then run no
    ''' passes.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
        Get
            Try
                Count = ObjMain.Count()
            Catch ex As Exception
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
                System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
                ex.Message, ex.Source, BtMsgType.BtError, True)
            End Try
        End Get
    End Property

    Private ReadOnly Property ICollectionEx_Item(ByVal Index As Object) As Object
        Get
            Try
                ICollectionEx_Item = ObjMain.Item(Index)
            Catch ex As Exception
                ICollectionEx_Item = Nothing
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
                  System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
                  ex.Message, ex.Source, BtMsgType.BtError, True)
            End Try
        End Get
    End Property

    Private ReadOnly Property ICollectionEx_FormItem(ByVal Index As Object) As Object
        Get
            Try
                ICollectionEx_FormItem = Me.ObjMain.FormItem(Index)
            Catch ex As Exception
                ICollectionEx_FormItem = Nothing
                ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
                  System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
                  ex.Message, ex.Source, BtMsgType.BtError, True)
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Reads the control of field i and returns its value as text for the SQL builders. TextBox:
    ''' the untrimmed text, or "" when it holds only spaces. ComboBox: chosen by pComboValueType,
    ''' "0" when the list is empty. DateTimePicker: formatted with DateFormatStore. CheckBox: the
    ''' CheckState number, "0", "1" or "2". ListBox: the selected item. RadioButton: "True" or
    ''' "False". Any other control, or none, gives "", as does an exception, because the result is
    ''' set to "" first.
    ''' </summary>
    Private Function GetFldVal(ByVal i As Integer) As String

        GetFldVal = ""

        Dim aControl As Object, sTmpFldVal As String
        Dim aTxtControll As TextBox
        Dim aCmbContoll As ComboBox
        Dim aDTPContoll As DateTimePicker
        Dim aCheckContoll As CheckBox
        Dim aLstControll As ListBox
        Dim aRadioControll As RadioButton
        Try
            sTmpFldVal = ""

            aControl = New Object
            aControl = Me.Item(i).pControlNm

            If TypeOf aControl Is TextBox Then
                aTxtControll = CType(aControl, TextBox)

                sTmpFldVal = IIf(aTxtControll.Text.Trim = "", "", aTxtControll.Text)
                aTxtControll = Nothing

            ElseIf TypeOf aControl Is ComboBox Then

                aCmbContoll = CType(aControl, ComboBox)
                If Me.Item(i).pComboValueType = 0 Then
                    ' IIf evaluates both branches, so SelectedValue is read even when the list is
                    ' empty. A combo with items but nothing selected yields Nothing, which the
                    ' Make functions later turn into "0".
                    sTmpFldVal = IIf(aCmbContoll.Items.Count = 0, 0, aCmbContoll.SelectedValue)
                ElseIf Me.Item(i).pComboValueType = 1 Then
                    sTmpFldVal = IIf(aCmbContoll.Items.Count = 0, 0, aCmbContoll.SelectedIndex)
                ElseIf Me.Item(i).pComboValueType = 2 Then
                    sTmpFldVal = IIf(aCmbContoll.Items.Count = 0, 0, aCmbContoll.Text)
                End If
                aCmbContoll = Nothing

            ElseIf TypeOf aControl Is DateTimePicker Then

                aDTPContoll = CType(aControl, DateTimePicker)
                sTmpFldVal = Format(aDTPContoll.Value, DateFormatStore)
                aDTPContoll = Nothing

            ElseIf TypeOf aControl Is CheckBox Then

                aCheckContoll = CType(aControl, CheckBox)
                sTmpFldVal = CStr(aCheckContoll.CheckState)
                aCheckContoll = Nothing

            ElseIf TypeOf aControl Is ListBox Then

                aLstControll = CType(aControl, ListBox)
                sTmpFldVal = IIf(aLstControll.Items.Count = 0, 0, aLstControll.SelectedItem)
                aLstControll = Nothing
            ElseIf TypeOf aControl Is RadioButton Then

                aRadioControll = CType(aControl, RadioButton)
                sTmpFldVal = CStr(aRadioControll.Checked)
                aRadioControll = Nothing

            End If
            ' Char fields get no change. An Int field read as empty becomes "0"; in Visual Basic a
            ' Nothing string compares equal to "", so an unselected combo of type Int also ends as
            ' "0".
            If Me.Item(i).pDataType = SqlDbType.Char Then
            ElseIf Me.Item(i).pDataType = SqlDbType.Int Then
                If sTmpFldVal = "" Then sTmpFldVal = "0"
            End If

            aControl = Nothing
            GetFldVal = sTmpFldVal

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function
    ''' <summary>
    ''' Same control walk as GetFldVal but meant for people reading the audit. A ComboBox always
    ''' gives its displayed Text whatever pComboValueType says, a CheckBox gives True or False, not
    ''' a CheckState number, and empty Int values are not turned into "0". DeleteRecord uses it to
    ''' list the values of the deleted record.
    ''' </summary>
    Private Function GetFldVal_For_Audit(ByVal i As Integer) As String

        GetFldVal_For_Audit = ""

        Dim aControl As Object, sTmpFldVal As String
        Dim aTxtControll As TextBox
        Dim aCmbContoll As ComboBox
        Dim aDTPContoll As DateTimePicker
        Dim aCheckContoll As CheckBox
        Dim aLstControll As ListBox
        Dim aRadioControll As RadioButton
        Try
            sTmpFldVal = ""

            aControl = New Object
            aControl = Me.Item(i).pControlNm

            If TypeOf aControl Is TextBox Then
                aTxtControll = CType(aControl, TextBox)

                sTmpFldVal = IIf(aTxtControll.Text.Trim = "", "", aTxtControll.Text)
                aTxtControll = Nothing

            ElseIf TypeOf aControl Is ComboBox Then

                aCmbContoll = CType(aControl, ComboBox)

                sTmpFldVal = IIf(aCmbContoll.Items.Count = 0, 0, aCmbContoll.Text)
                aCmbContoll = Nothing

            ElseIf TypeOf aControl Is DateTimePicker Then

                aDTPContoll = CType(aControl, DateTimePicker)
                sTmpFldVal = Format(aDTPContoll.Value, DateFormatStore)
                aDTPContoll = Nothing

            ElseIf TypeOf aControl Is CheckBox Then

                aCheckContoll = CType(aControl, CheckBox)

                sTmpFldVal = IIf(aCheckContoll.CheckState = CheckState.Checked, True, False)

                aCheckContoll = Nothing

            ElseIf TypeOf aControl Is ListBox Then

                aLstControll = CType(aControl, ListBox)
                sTmpFldVal = IIf(aLstControll.Items.Count = 0, 0, aLstControll.SelectedItem)
                aLstControll = Nothing
            ElseIf TypeOf aControl Is RadioButton Then

                aRadioControll = CType(aControl, RadioButton)
                sTmpFldVal = CStr(aRadioControll.Checked)
                aRadioControll = Nothing

            End If

            aControl = Nothing
            GetFldVal_For_Audit = sTmpFldVal

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function
    ''' <summary>
    ''' The local named SingleQuata holds Chr(34), the double-quote character. Every double quote is
    ''' first turned into a single quote; then, if any single quote is present, all of them become
    ''' double quotes. Each quote of either kind therefore ends as a double quote: O'Neil becomes
    ''' O"Neil. Text without quotes comes back unchanged, and "" gives "". Callers then wrap the
    ''' result in single quotes.
    ''' </summary>
    Private Function ReplaceQuata(ByVal sData As String) As String
        'Replase Single Quata to  Double Quata for Insert Record
        'bcoz str with Single Quata raise Error 
        ReplaceQuata = ""
        Try
            If sData.Length = 0 Then
                ReplaceQuata = ""
                Exit Function
            End If
            Dim SingleQuata As String

            SingleQuata = CStr(Chr(34))
            sData = sData.Replace(SingleQuata, "'")

            If sData.IndexOf("'") >= 0 Then
                ReplaceQuata = sData.Replace("'", SingleQuata)
            Else
                ReplaceQuata = sData.Replace(SingleQuata, "'")
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
                System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
                ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function

    ''' <summary>
    ''' Scans the key table row by row for iPkVal and stores the matching index in iPos. If iPkVal
    ''' is 0 or not found, iPos keeps its old value. Either way the record at iPos is then loaded
    ''' through GetRecordPos.
    ''' </summary>
    Public Sub RecordCuruntPosition(ByVal Frm As Form, Optional ByVal iPkVal As Integer = 0, Optional ByVal Obj As Object = Nothing)
        'Cecurr Recorde Pos '
        'Mouse Click On Gridview Recercode
        Dim i As Integer
        Try
            DsPos = CType(pDsPos, DataSet)
            If iPkVal <> 0 Then
                'Current Position Of Data Scan
                For i = 0 To DsPos.Tables(0).Rows.Count - 1
                    If iPkVal = DsPos.Tables(0).Rows(i)(PkNm) Then
                        iPos = i
                        Exit For
                    End If
                Next
            End If
            ' iPos is passed as the position, but GetRecordPos treats 0 as no position and falls
            ' back to Me.iPos, which is the same value here.
            GetRecordPos(Frm, "TLCurPos", iPos, Obj)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' No position is passed, so GetRecordPos counts from iPos; for First and Last the start does
    ''' not matter. The Next, Previous and Last wrappers below work the same way with their own move
    ''' names.
    ''' </summary>
    Public Sub RecordMoveFirst(ByVal Frm As Form, Optional ByVal Obj As Object = Nothing)
        Try
            GetRecordPos(Frm, "TLFirst", , Obj)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    Public Sub RecordMoveNext(ByVal Frm As Form, Optional ByVal Obj As Object = Nothing)
        Try
            GetRecordPos(Frm, "TLNext", , Obj)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Public Sub RecordMovePrivious(ByVal Frm As Form, Optional ByVal Obj As Object = Nothing)
        Try
            GetRecordPos(Frm, "TLPrivious", , Obj)

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    Public Sub RecordMoveLast(ByVal Frm As Form, Optional ByVal Obj As Object = Nothing)
        Try
            GetRecordPos(Frm, "TLLast", , Obj)
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Moves to a record and shows it. The start is iPosition, or iPos when iPosition is 0, so an
    ''' explicit 0 cannot be told from no position. The move named by BType is applied and clamped
    ''' to the rows of DsPos; the key in that row becomes PkVal; DwNaviMain is filtered to that key;
    ''' the controls and grid are cleared and refilled; and the index is stored in iPos.
    ''' </summary>
    Public Sub GetRecordPos(ByVal Frm As Form, ByVal BType As String, _
    Optional ByVal iPosition As Integer = 0, Optional ByVal Obj As Object = Nothing)

        'Get Record Position IN loat for fill control's
        Dim CurPos As Integer

        Dim ErrString As String
        Dim bIsNewRec As Boolean
        Dim i As Integer
        Try
            DsPos = CType(pDsPos, DataSet)


            If iPosition = 0 Then
                CurPos = Me.iPos
            Else
                CurPos = iPosition
            End If


            ' Needed ahead of the next test because And evaluates both operands, so
            ' DsPos.Tables(0) would be read even when DsPos is Nothing.
            If DsPos Is Nothing Then Exit Sub

            If Not DsPos Is Nothing And DsPos.Tables(0).Rows.Count <> 0 Then
                ' A BType not named here leaves the position unchanged, the same as TLCurPos.
                If BType = "TLFirst" Then
                    CurPos = 0
                ElseIf BType = "TLNext" Then
                    CurPos = CurPos + 1
                ElseIf BType = "TLPrivious" Then
                    CurPos = CurPos - 1
                ElseIf BType = "TLLast" Then
                    CurPos = DsPos.Tables(0).Rows.Count - 1
                ElseIf BType = "TLCurPos" Then
                    CurPos = CurPos
                ElseIf BType = "TLDelete" Then
                    CurPos = CurPos - 1
                End If

                ' Stepping past the end does not wrap: the last row stays shown and the form
                ' switches to add mode. Example with 5 rows at iPos 4: TLNext gives 5, which is
                ' above 4, so CurPos goes back to 4 and Command becomes add.
                If CurPos > DsPos.Tables(0).Rows.Count - 1 Then
                    CurPos = DsPos.Tables(0).Rows.Count - 1
                    Command = ArCommand.ArCommandAdd
                    bIsNewRec = True
                ElseIf CurPos < 0 Then
                    CurPos = 0
                End If

                PkVal = CInt(DsPos.Tables(0).Rows(CurPos)(PkNm).ToString)

                ' The form FrmSlipEntry is used here whatever form is passed in Frm; its StatusBar
                ' must have items keyed KeyNm and PkVal.
                FrmSlipEntry.StatusBar.Items("KeyNm").Text = "Pk Nm :" & PkNm
                FrmSlipEntry.StatusBar.Items("PkVal").Text = PkVal

                ' Returns before iPos is written, so a zero key leaves iPos at its old index and
                ' the controls unchanged.
                If PkVal = 0 Then Exit Sub

                ' The key is compared without quotes, for example "Id = 12", so the key column
                ' must appear in the columns of SearchQry. When several loaded rows share the key,
                ' SetFldVal reads the first of them and RefreshGridData adds one grid row for
                ' each.
                DwNaviMain.RowFilter = "" & PkNm & " = " & PkVal & ""

                If DwNaviMain.Count > 0 Then
                    ClearControll(Frm)
                    ' Fills the controls from row 0 of the filtered view, which is the row of the
                    ' current key, not row 0 of all loaded data.
                    SetFldVal(0)

                    If Not m_GridName Is Nothing And SubTblNm <> "" Then
                        RefreshGridData()
                    End If

                End If

                ' Clearing the filter here keeps later readers of DwNaviMain from seeing only this
                ' record.
                DwNaviMain.RowFilter = ""
            Else
                ' With an empty key table nothing is loaded, and the starting index is stored back
                ' into iPos unchanged.
                CurPos = CurPos
            End If
            iPos = CurPos
            bIsNewRec = False

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Must run while DwNaviMain is still filtered to the current key and after ClearControll has
    ''' emptied the grid. It appends one grid row for each visible view row, then copies every grid
    ''' field into the matching row by column name. Column type 3 turns an empty value into False
    ''' and anything else goes through CBool, so the text must be True, False or numeric. Other
    ''' column types leave the cell blank.
    ''' </summary>
    Private Sub RefreshGridData()

        Try

            Dim tmpgrd As DataGridView, bvalue As Boolean
            tmpgrd = CType(GridName, DataGridView)
            ' Commits any cell still being edited before rows are added under it.
            tmpgrd.EndEdit()
            bvalue = False


            For Ctr As Integer = 0 To DwNaviMain.Count - 1
                tmpgrd.Rows.Add()
            Next
            For i As Integer = 0 To DwNaviMain.Count - 1
                For j As Integer = 1 To ObjMain.Count
                    If Me.Item(CType(j, Short)).pFormFieldType = 2 Then
                        Dim dtype As String = "", Fld_Name As String = ""
                        dtype = CStr(Me.Item(CType(j, Short)).pColType)
                        Fld_Name = "" & Me.Item(CType(j, Short)).pFldName & ""
                        If Not Fld_Name = "" Then
                            If dtype = 1 Then
                                tmpgrd.Item(Fld_Name, i).Value = DwNaviMain.Item(i).Item(Fld_Name).ToString & ""
                            ElseIf dtype = 2 Then
                                tmpgrd.Item(Fld_Name, i).Value = DwNaviMain.Item(i).Item(Fld_Name).ToString

                            ElseIf dtype = 3 Then
                                If String.IsNullOrEmpty(DwNaviMain.Item(i).Item(Fld_Name).ToString) = True Then
                                    bvalue = False
                                Else
                                    bvalue = CBool(DwNaviMain.Item(i).Item(Fld_Name).ToString)
                                End If
                                tmpgrd.Item(Fld_Name, i).Value = bvalue
                            End If
                        End If
                    End If
                Next

            Next


        Catch ex As Exception

            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub
    ''' <summary>
    ''' Copies row i of DwNaviMain into the bound controls, the reverse of GetFldVal. Fields without
    ''' a control are skipped. A DBNull or empty value leaves the control as ClearControll left it,
    ''' except a TextBox, which gets "". The whole loop sits in one Try block, so a missing column
    ''' or a failed conversion stops the remaining fields from being filled.
    ''' </summary>
    Private Sub SetFldVal(ByVal i As Integer)
        'set Record Data To conatall
        'Set Avilebal Data In Respactive contall
        Dim ControllObj As Object, ii As Integer
        Dim cntrTextBox As TextBox
        Dim cntrCombo As ComboBox
        Dim cntrDateTimePicker As DateTimePicker
        Dim cntrChecBox As CheckBox
        Dim bvalue As Boolean
        Dim cntrListBox As ListBox
        Dim cntrRadioButton As RadioButton

        Try

            ControllObj = New Object
            For ii = 1 To ObjMain.Count
                If Me.Item(CType(ii, Short)).pFormFieldType = 1 Then
                    ControllObj = Me.Item(CType(ii, Short)).pControlNm

                    If ControllObj Is Nothing Then
                        Continue For
                    End If

                    If TypeOf ControllObj Is TextBox Then
                        'Text Box Controll'
                        'Set Value From Data SubType Coulum'
                        cntrTextBox = CType(ControllObj, TextBox)
                        cntrTextBox.Text = CStr(IIf(IsDBNull(DwNaviMain.Item(i)(Me.Item(CShort(ii)).pFldName)) = True, _
                            "", DwNaviMain.Item(i).Item(Me.Item(CShort(ii)).pFldName).ToString))
                        cntrTextBox = Nothing

                    ElseIf TypeOf ControllObj Is ComboBox Then
                        cntrCombo = CType(ControllObj, ComboBox)

                        If Not String.IsNullOrEmpty(DwNaviMain.Item(i)(Me.Item(ii).pFldName).ToString) Then
                            'Set Value From Data SubType Coulum'

                            If Me.Item(ii).pComboValueType = 0 Then
                                ' The meaning of the stored value follows pComboValueType, the
                                ' same switch GetFldVal reads, so a value saved from SelectedValue
                                ' is restored into SelectedValue.
                                cntrCombo.SelectedValue = DwNaviMain.Item(i).Item(Me.Item(ii).pFldName)
                            ElseIf Me.Item(ii).pComboValueType = 1 Then
                                cntrCombo.SelectedIndex = CInt(DwNaviMain.Item(i).Item(Me.Item(ii).pFldName))
                            ElseIf Me.Item(ii).pComboValueType = 2 Then
                                cntrCombo.Text = DwNaviMain.Item(i).Item(Me.Item(ii).pFldName).ToString
                            End If

                        End If
                        cntrCombo = Nothing
                    ElseIf TypeOf ControllObj Is DateTimePicker Then
                        'Set Value From Data SubType Coulum'
                        cntrDateTimePicker = CType(ControllObj, DateTimePicker)

                        If Not String.IsNullOrEmpty(DwNaviMain.Item(i).Item(Me.Item(ii).pFldName).ToString) Then
                            ' The stored value is parsed, formatted with DateFormatShow and parsed
                            ' again with CDate, so that format must be one CDate can read back
                            ' under the current culture.
                            cntrDateTimePicker.Value = CDate(Format(CDate(DwNaviMain.Item(i).Item(Me.Item(ii).pFldName).ToString), DateFormatShow))
                        End If

                        cntrDateTimePicker = Nothing
                    ElseIf TypeOf ControllObj Is CheckBox Then
                        'Set Value From Data SubType Coulum'
                        cntrChecBox = CType(ControllObj, CheckBox)


                        If Not String.IsNullOrEmpty(DwNaviMain.Item(i).Item(Me.Item(ii).pFldName).ToString) Then
                            ' DBNull gives False; any other value is compared with True
                            ' late-bound, so 1 and True both tick the box.
                            bvalue = CBool(IIf(IsDBNull(DwNaviMain.Item(i)(Me.Item(ii).pFldName)) = True, False, _
                                IIf(DwNaviMain.Item(i)(Me.Item(ii).pFldName) = True, True, False)))
                            cntrChecBox.Checked = bvalue
                        End If

                        cntrChecBox = Nothing
                    ElseIf TypeOf ControllObj Is ListBox Then
                        'Set Value From Data SubType Coulum'
                        cntrListBox = CType(ControllObj, ListBox)
                        If Not String.IsNullOrEmpty(DwNaviMain.Item(i).Item(Me.Item(ii).pFldName).ToString) Then
                            cntrListBox.SelectedItem = DwNaviMain.Item(i)(Me.Item(ii).pFldName).ToString
                        End If
                        cntrListBox = Nothing

                    ElseIf TypeOf ControllObj Is RadioButton Then
                        'Set Value From Data SubType Coulum'
                        cntrRadioButton = CType(ControllObj, RadioButton)
                        If Not String.IsNullOrEmpty(DwNaviMain.Item(i).Item(Me.Item(ii).pFldName).ToString) Then
                            cntrRadioButton.Checked = CBool(DwNaviMain.Item(i).Item(Me.Item(ii).pFldName).ToString)
                        End If


                        cntrRadioButton = Nothing
                    End If
                End If
            Next


            ControllObj = Nothing

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the current record in a fixed order: return if there is no key, key column or table;
    ''' run every delete check and stop at the first hit; build and run one batch of audit inserts;
    ''' then delete the main row and its detail rows together and reload the navigator. The audit
    ''' batch runs as its own call before the delete, so an audit row already exists even when the
    ''' delete then fails and shows Data Not Deleted.
    ''' </summary>
    Public Sub DeleteRecord(ByVal Frm As Form)
        Dim TmpId As Long
        Dim DateVal As String
        Dim cntr As Integer, sQrt As String
        Dim sAuditFldStr As String
        Dim sAuditValStr As String
        Dim sDeleteString As String
        Dim iAuditPos As Integer
        Dim Aud_Date, Aud_Time, Deleted_String, Detail_insesrt_Str As String
        Dim FormNm As String
        Dim sMainTblStr As String
        Dim Grid As DataGridView

        Dim FieldNameX As String, TblNmX As String
        Dim ArgTblNm As String
        Dim ArgFldNm As String
        Try
            sMainTblStr = ""

            ' Or evaluates all three tests; any single one is enough to leave without writing
            ' anything.
            If PkVal = 0 Or PkNm = "" Or MainTblNm = "" Then Exit Sub
            '-------Audit Task For Deleted Record-------'
            sAuditFldStr = ""
            sAuditValStr = ""
            Deleted_String = ""
            Detail_insesrt_Str = ""
            TmpId = 0
            sDeleteString = String.Empty
            FormNm = Get_Audit_Form_Name(FormKey)
            'Fill Old Data in Auditt Main Tbl
            iAuditPos = 1
            Dim sAuditDetailsStr As Object
            sAuditDetailsStr = New Object

            For i As Integer = 1 To ObjMain.Count
                ' Example: AddDeleteCheck("tblX", "CustId") with PkVal 12 runs Select CustId From
                ' tblX where CustId = 12; if RecordExist gives 1 or more, a message is shown and
                ' nothing at all is written, the audit included.
                If Me.Item(CType(i, Short)).pFormFieldType = 3 Then
                    ArgTblNm = "" : ArgFldNm = ""
                    If Me.Item(CType(i, Short)).pDeleteForPkFk = 1 Then
                        ArgTblNm = Me.Item(CType(i, Short)).pTblName
                        ArgFldNm = Me.Item(CType(i, Short)).pFldName
                        sQrt = "Select " & ArgFldNm & " From " & ArgTblNm & " where  " & ArgFldNm & " = " & CStr(PkVal)
                        If RecordExist(sQrt, FormConectionType) >= 1 Then
                            MsgBox(" You Cant Delete This Record, It Begin Used This Key : " & PkVal, MsgBoxStyle.Information)
                            Exit Sub
                        End If
                    ElseIf Me.Item(CType(i, Short)).pDeleteForPkFk = 2 Then
                        ArgTblNm = Me.Item(CType(i, Short)).pTblName
                        ArgFldNm = Me.Item(CType(i, Short)).pFldName
                        sQrt = "Select " & ArgFldNm & " From " & ArgTblNm & " where  " & ArgFldNm & " = " & CStr(FkVal)
                        If RecordExist(sQrt, FormConectionType) >= 1 Then
                            MsgBox(" You Cant Delete This Record, It Begin Used This Key : " & FkVal, MsgBoxStyle.Information)
                            Exit Sub
                        End If
                    End If
                End If
            Next
            sAuditFldStr = "Audit_Type, Form_Name, Audit_Date, Audit_Time, Key_Code, Audit_Code, CoCode , YearID , UserId , EntryDate "
            ' TmpId becomes the Audit_Code that ties the tblAudit_Main row to each tblAudit_Detail
            ' row written below.
            TmpId = GetKey("GetKey", 3)
            ' Here dates are written inside single quotes, while Make_Audit_String wraps them in
            ' ModVariable.DFStart and DFEnd.
            sAuditValStr = " 'Deleted', '" & FormNm & "', '" & Format(Now, DateFormatStore) & "', '" & Format(Now, DateTimeFormat) & "', " & CStr(PkVal) & ", '" & _
                            CStr(TmpId) & "' , " & CStr(CoCode) & " , " & CStr(YearID) & " , " & CStr(UserID) & " , '" & Format(Now, DateFormatStore) & "' "
            sDeleteString = " Insert Into tblAudit_Main( " & sAuditFldStr & " ) VALUES ( " & sAuditValStr & ")  ;  "
            sAuditFldStr = ""
            sAuditValStr = ""

            For i As Integer = 1 To ObjMain.Count
                If Me.Item(CType(i, Short)).pFormFieldType = 1 Then
                    ' Every bound field is listed, whether or not it is saved or updated, joined
                    ' as "Name :--Ann :, " plus a line break plus "Active :--True". The values
                    ' come from the controls, so they are what is on screen, not what was last
                    ' saved.
                    Deleted_String = Deleted_String & IIf(Deleted_String = "", "", " :, " & vbCrLf) & Me.Item(CType(i, Short)).pFldName & " :--" & GetFldVal_For_Audit(i)
                End If
            Next

            If Deleted_String <> "" Then
                ' The whole listing goes into one detail row with Sr_No 1 and empty field, old and
                ' new values; single quotes are doubled so the listing fits inside the SQL
                ' literal.
                sAuditValStr = " 1, " & CStr(TmpId) & ", '', '', '', '" & Deleted_String.Replace("'", "''") & "' "
                sDeleteString = sDeleteString & "Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) " & _
                                             "VALUES ( " & sAuditValStr & ")  ;  "
            End If
            If Not m_GridName Is Nothing Then
                Deleted_String = ""
                Grid = CType(GridName, DataGridView)
                Grid.EndEdit()
                Dim Deleted_Val As String = ""
                ' Runs to RowCount - 2, so the last grid row, taken as the grid's new-row line, is
                ' left out. Example: 3 filled rows plus that line give RowCount 4 and rows 0 to 2.
                ' Values of all rows gather in one string, each row closed by " ---- ", and go
                ' into a second detail row that also has Sr_No 1.
                For i As Int16 = 0 To Grid.RowCount - 2
                    For j As Int16 = 1 To Me.ObjMain.Count
                        If Me.Item(j).pFormFieldType = 2 Then
                            Deleted_String = ""
                            Deleted_String = Me.Item(j).pFldName
                            Deleted_Val = Deleted_Val & IIf(Deleted_Val = "", "", " :, " & vbCrLf) & Deleted_String & " :--" & Grid(Deleted_String, i).Value
                        End If
                    Next
                    Deleted_Val = Deleted_Val & " ---- "
                Next

                If Deleted_Val <> "" Then
                    sAuditValStr = " 1, " & CStr(TmpId) & ", '', '', '', '" & Deleted_Val.Replace("'", "''") & "' "
                    sDeleteString = sDeleteString & "Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String) " & _
                        "VALUES (" & sAuditValStr & ")  ;  "
                End If
            End If

            If sDeleteString <> "" Then
                ' pDataBase_Type 0 and 1 pick the runner for the two database kinds; any other
                ' value runs nothing. The result of the audit run is not checked.
                If clsComp.pDataBase_Type = 0 Then
                    ExicuteNoneQuery(sDeleteString, 3)
                ElseIf clsComp.pDataBase_Type = 1 Then
                    ExicuteNoneQuery_Access(sDeleteString, 3)
                End If
            End If

            sDeleteString = ""
            ' Main and detail deletes are both limited to the current CoCode and YearID as well as
            ' the key, and are sent as one batch split by semicolons; the detail delete is added
            ' only when both FkNm and SubTblNm are set.
            sDeleteString = " Delete From " & MainTblNm & " where " & PkNm & " = " & PkVal & " AND CoCode = " & CoCode & " AND YearID = " & YearID
            If Not FkNm = "" And Not SubTblNm = "" Then
                sMainTblStr = " Delete From " & SubTblNm & " where " & FkNm & " = " & PkVal & " AND CoCode = " & CoCode & " AND YearID = " & YearID
            End If
            If Not sMainTblStr = "" Then
                sDeleteString = sDeleteString & "  ;  " & sMainTblStr & "  ;  "
            End If
            If sDeleteString = "" Then Exit Sub
            If clsComp.pDataBase_Type = 0 Then
                If Not ExicuteNoneQuery(sDeleteString, 3) Then
                    MsgBox(" Data Not Deleted")
                    Exit Sub
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If Not ExicuteNoneQuery_Access(sDeleteString, 3) Then
                    MsgBox(" Data Not Deleted")
                    Exit Sub
                End If
            End If

            ' Reloads the key list and view, but iPos keeps its old index; GetRecordPos with
            ' TLDelete steps back one from it and clamps, which lands on a row of the reloaded
            ' list.
            Me.FillNaviGator()


        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub


    ''' <summary>
    ''' Resets every bound control: TextBox emptied, ComboBox to its first item or to empty text,
    ''' DateTimePicker to today, CheckBox unchecked, ListBox to its first item. RadioButtons are
    ''' left as they are. Then the grid rows are cleared and focus goes to the bound control whose
    ''' TabIndex is 1.
    ''' </summary>
    Public Sub ClearControll(ByVal Frm As Form)
        Dim ControllObj As Object, ii As Integer
        Dim cntrTextBox As TextBox
        Dim cntrCombo As ComboBox
        Dim cntrDateTimePicker As DateTimePicker
        Dim cntrChecBox As CheckBox
        Dim cntrListBox As ListBox

        Try

            ControllObj = New Object
            For ii = 1 To ObjMain.Count
                If Me.Item(CType(ii, Short)).pFormFieldType = 1 Then

                    ControllObj = Me.Item(CType(ii, Short)).pControlNm

                    If ControllObj Is Nothing Then
                        Continue For
                    End If

                    If TypeOf ControllObj Is TextBox Then
                        'Text Box Controll'
                        cntrTextBox = CType(ControllObj, TextBox)
                        cntrTextBox.Clear()
                        cntrTextBox = Nothing

                    ElseIf TypeOf ControllObj Is ComboBox Then
                        'Combo Box Controll'
                        cntrCombo = CType(ControllObj, ComboBox)
                        If Not cntrCombo.Items.Count = 0 Then
                            cntrCombo.SelectedIndex = 0
                        Else
                            cntrCombo.Text = "" 'Clear Combo Value
                        End If
                        cntrCombo = Nothing

                    ElseIf TypeOf ControllObj Is DateTimePicker Then
                        'Date Time Picker Controll'
                        cntrDateTimePicker = CType(ControllObj, DateTimePicker)
                        cntrDateTimePicker.Value = Now.Date
                        cntrDateTimePicker = Nothing

                    ElseIf TypeOf ControllObj Is CheckBox Then
                        'Pers Controll Vendor Type
                        cntrChecBox = CType(ControllObj, CheckBox)
                        cntrChecBox.CheckState = CheckState.Unchecked
                        cntrChecBox = Nothing

                    ElseIf TypeOf ControllObj Is ListBox Then
                        'Pers Controll Vendor Type
                        cntrListBox = CType(ControllObj, ListBox)
                        If cntrListBox.Items.Count > 0 Then cntrListBox.SelectedIndex = 0
                        cntrListBox = Nothing
                    End If
                End If
            Next

            If Not GridName Is Nothing Then
                ' Called late-bound on the Object-typed grid, so any object put into GridName must
                ' have a Rows member with a Clear method.
                GridName.Rows.clear()
            End If

            For ii = 1 To ObjMain.Count
                If Me.Item(CType(ii, Short)).pFormFieldType = 1 Then
                    ControllObj = Me.Item(CType(ii, Short)).pControlNm
                    If ControllObj Is Nothing Then
                        Continue For
                    End If
                    ' TabIndex is read late-bound, so each bound control must expose it; when
                    ' several have TabIndex 1, each is selected in turn and the last one in list
                    ' order keeps focus.
                    If ControllObj.tabindex = 1 Then
                        ControllObj.Select()
                    End If

                End If
            Next

            ControllObj = Nothing

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the SQL Server catalog views sys.objects and sys.columns for a user table named
    ''' MainTblNm with a CoCode or a YearID column, and builds a condition for each column found,
    ''' for example " CoCode =  '1' And YearID =  '2'" when both exist.
    ''' </summary>
    Private Sub GetMainWhr()
        'Store To Main Table To Add Company or Year Or Market Wise FieldName contaion'
        'Main Table Query Where COndition Get
        Dim SearchStr As String
        Try
            SearchStr = ""
            sQry = " select Count(B.Name) as cnt " & _
                   " from   sys.objects A left join  sys.columns B on A.object_Id = b.object_Id " & _
                   "  where A.type = 'u' and A.name = '" & MainTblNm & "' and B.name = 'CoCode' "
            If RecordExist(sQry, FormConectionType) > 0 Then SearchStr = " CoCode =  '" & CoCode & "'"
            sQry = " select Count(B.Name) as cnt " & _
                   " from   sys.objects A left join  sys.columns B on A.object_Id = b.object_Id " & _
                   "  where A.type = 'u' and A.name = '" & MainTblNm & "' and B.name = 'YearID' "
            If RecordExist(sQry, FormConectionType) > 0 Then
                If SearchStr = "" Then
                    SearchStr = " YearID =  '" & YearID & "'"
                Else
                    SearchStr = SearchStr & " And YearID =  '" & YearID & "'"
                End If
            End If


            If SearchStr <> "" Then
            End If

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Same catalog checks as GetMainWhr, made against SubTblNm.
    ''' </summary>
    Private Sub GetSubWhr()
        'Store To Main Table To Add Company or Year Or Market Wise FieldName contaion'
        'Main Table Query Where COndition Get
        Dim SearchStr As String
        Try
            SearchStr = ""
            sQry = ""

            sQry = " select Count(B.Name) as cnt " & _
                   " from   sys.objects A left join  sys.columns B on A.object_Id = b.object_Id " & _
                   "  where A.type = 'u' and A.name = '" & SubTblNm & "' and B.name = 'CoCode' "
            If RecordExist(sQry, FormConectionType) > 0 Then SearchStr = " CoCode =  '" & CoCode & "'"
            sQry = " select Count(B.Name) as cnt " & _
                   " from   sys.objects A left join  sys.columns B on A.object_Id = b.object_Id " & _
                   "  where A.type = 'u' and A.name = '" & SubTblNm & "' and B.name = 'YearID' "
            If RecordExist(sQry, FormConectionType) > 0 Then
                If SearchStr = "" Then
                    SearchStr = " YearID =  '" & YearID & "'"
                Else
                    SearchStr = SearchStr & " And YearID =  '" & YearID & "'"
                End If
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the two data sources that navigation reads. DsPos gets only the key column of
    ''' MainTblNm, filtered by the Where part of SearchQry and always sorted by key, so Next and
    ''' Previous go in key order whatever SearchQry sorts by. DsNaviMain gets the full SearchQry,
    ''' wrapped in a new DataView.
    ''' </summary>
    Public Sub FillNaviGator()
        Dim SearchSubStr As String

        Try
            SearchSubStr = ""

            '----Get Main Where Condition From Main Query----.
            If InStr(1, SearchQry, "Where", CompareMethod.Text) <> 0 Then
                ' Cuts from the first "Where", found without regard to case, to the end, then
                ' drops everything from "Order By" on. Example: "Select * From tblSlip Where
                ' CoCode = 1 Order By No" gives "Where CoCode = 1 ", so the key query is " Select
                ' Id From tblSlip Where CoCode = 1  Order By Id". That Where text is run against
                ' MainTblNm alone, so every column it names must exist there.
                SearchSubStr = Mid(SearchQry, InStr(1, SearchQry, "Where", CompareMethod.Text), _
                Len(SearchQry) - InStr(1, SearchQry, "Where", CompareMethod.Text) + 1)
                If InStr(1, SearchSubStr, "Order By", CompareMethod.Text) <> 0 Then
                    SearchSubStr = Mid(SearchSubStr, 1, InStr(1, SearchSubStr, "Order By", CompareMethod.Text) - 1)
                End If
            End If
            sQry = ""

            If SearchSubStr <> "" Then
                sQry = " Select " & PkNm & " From " & MainTblNm & " " & SearchSubStr & " Order By " & PkNm
            Else
                sQry = " Select " & PkNm & " From " & MainTblNm & " Order By " & PkNm
            End If

            ' Clears the old tables first so that no table from an earlier load is left in the
            ' DataSet passed to FillDataTable.
            DsPos.Tables.Clear()
            DsPos = FillDataTable(sQry, "Tbl", DsPos, FormConectionType)
            pDsPos = DsPos 'Store In Property

            DsNaviMain.Tables.Clear()
            DsNaviMain = FillDataTable(SearchQry, "Tbl", DsNaviMain, FormConectionType)
            ' A new view is made on every load, so a filter set on the old view does not carry
            ' over.
            DwNaviMain = New DataView(DsNaviMain.Tables(0))
            pDsNaviMain = DwNaviMain

        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one grid column for each field registered with AddCol, in list order, handing the
    ''' field's 1-based index and the list to objDataMani; a column type other than 1, 2 or 3 gets
    ''' no column.
    ''' </summary>
    Public Sub CreateGrid(ByVal obj As Object)
        Dim Grid As DataGridView
        Dim i As Integer

        Try
            Grid = CType(GridName, DataGridView)
            For i = 1 To Me.ObjMain.Count
                If Me.Item(CType(i, Short)).pFormFieldType = 2 Then
                    If Me.Item(CType(i, Short)).pColType = 1 Then
                        '1 For Textcol Column Type'
                        objDataMani.AddTextCol(i, ObjMain, Grid)
                    ElseIf Me.Item(CType(i, Short)).pColType = 2 Then
                        '2 For Combo Colum Typ' This is Only String Use E
                        objDataMani.AddComboCol(i, ObjMain, Grid)
                    ElseIf Me.Item(CType(i, Short)).pColType = 3 Then
                        '3 For ChekBox Column Type'
                        objDataMani.AddCheckBox(i, ObjMain, Grid)
                    End If
                End If
            Next
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
              System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
              ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when MainTblNm already has a row whose sFldNameStor equals sFldValStor. The
    ''' value is placed into the SQL as given, so it must already be quoted, as the Make functions
    ''' do. With a non-zero iPkVal the current record is left out, so an edit does not clash with
    ''' itself: ("Code", "'A1'", 12, "Id") gives ... where Code = 'A1' And Id &lt;&gt; 12. On an
    ''' error it returns False.
    ''' </summary>
    Public Function CheckDuplicate(ByVal sFldNameStor As String, ByVal sFldValStor As String, Optional ByVal iPkVal As Long = 0, _
    Optional ByVal iPkNm As String = "") As Boolean
        'For Chevk Duplicate Function Return Value True if Data Duplicate'
        'paramitor Pk Val and Pk Nm Add Modify Type Dupplicate Chk''
        CheckDuplicate = False

        Try
            sQry = ""
            If iPkVal = 0 Then

                sQry = " Select Count (*) as Cnt From " & MainTblNm & _
                       " where  " & sFldNameStor & " =   " & sFldValStor & " "
            Else
                sQry = " Select Count (*) as Cnt From " & MainTblNm & _
                       " where  " & sFldNameStor & " = " & sFldValStor & _
                       " And " & iPkNm & " <> " & iPkVal

            End If

            If RecordExist(sQry, FormConectionType) > 0 Then
                ' this data Duplicate
                CheckDuplicate = True
            End If
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function
    ''' <summary>
    ''' Builds audit inserts for a save of an existing record. Each updatable field's screen value
    ''' is shaped as MakeUpdateString would shape it and compared with the value loaded in
    ''' DwNaviMain for PkVal. The first difference adds a tblAudit_Main row; every difference adds a
    ''' tblAudit_Detail row numbered from 1. No difference gives "". It compares against the loaded
    ''' view, so it must run before FillNaviGator reloads it.
    ''' </summary>
    Public Function Make_Audit_String() As String

        Dim TmpId As Long, TmpUpdateDate As Date, DeleteMainIdCounper As Boolean
        Dim DateVal As String, tmpAuditString As String
        Dim cntr As Integer
        Dim sAuditFldStr As String
        Dim sAuditValStr As String
        Dim sAuditDetailStr As String
        Dim sAuditDetailValStr As String
        Dim iAuditPos As Integer
        Dim UpdateDate As Date, FormNm As String
        Dim ValAs_TxtBox As Object
        Dim aCmbContoll As ComboBox
        Dim aCheckContoll As CheckBox
        Dim NewVal As String, OLdVal As String
        Dim ids As Long
        Dim CheckBoxNewVal As Boolean
        Make_Audit_String = ""
        Try
            sAuditFldStr = ""
            sAuditValStr = ""
            sAuditDetailStr = ""
            sAuditDetailValStr = ""
            TmpId = 0
            tmpAuditString = String.Empty
            OLdVal = String.Empty
            FormNm = Get_Audit_Form_Name(FormKey)
            iAuditPos = 1
            ValAs_TxtBox = New Object
            For cntr = 1 To ObjMain.Count
                If Me.Item(CType(cntr, Short)).pFormFieldType = 1 Then
                    If Me.Item(CType(cntr, Short)).pUpdatFld = True Then
                        sAuditDetailStr = ""
                        sAuditDetailValStr = ""

                        sAuditDetailStr = Me.Item(CType(cntr, Short)).pFldName

                        sAuditDetailValStr = GetFldVal(cntr)

                        ' The same cleanup by data type as in MakeUpdateString, so the value
                        ' compared here matches the value the update would write.
                        If sAuditDetailValStr Is Nothing Then
                            sAuditDetailValStr = "0"
                        Else
                            If Me.Item(CType(cntr, Short)).pDataType = SqlDbType.VarChar Then
                                sAuditDetailValStr = sAuditDetailValStr.Trim
                            ElseIf Me.Item(CType(cntr, Short)).pDataType = SqlDbType.Decimal Then
                                If IsNumeric(sAuditDetailValStr) Then
                                    sAuditDetailValStr = sAuditDetailValStr
                                Else
                                    sAuditDetailValStr = CType(Val(sAuditDetailValStr), String)
                                End If
                            ElseIf Me.Item(CType(cntr, Short)).pDataType = SqlDbType.Int Then
                                If IsNumeric(sAuditDetailValStr) Then
                                    sAuditDetailValStr = sAuditDetailValStr
                                Else
                                    sAuditDetailValStr = CType(Val(sAuditDetailValStr), String)
                                End If
                            ElseIf Me.Item(CType(cntr, Short)).pDataType = SqlDbType.DateTime Then
                                sAuditDetailValStr = sAuditDetailValStr.Trim
                            End If
                        End If

                        ' The filter also names CoCode, so the view built from SearchQry must have
                        ' a CoCode column.
                        DwNaviMain.RowFilter = "" & PkNm & " = " & PkVal & " And CoCode = " & CoCode & " "
                        If DwNaviMain.Count > 0 Then
                            OLdVal = DwNaviMain.Item(0).Item(sAuditDetailStr).ToString.Trim
                            ' Bit columns read back as "True" or "False" and become "1" or "0"
                            ' here, to match the CheckState numbers that GetFldVal gives for a
                            ' CheckBox. Example: stored True with the box ticked gives "1" against
                            ' "1", so no audit row.
                            OLdVal = IIf(OLdVal = "True", 1, OLdVal)
                            OLdVal = IIf(OLdVal = "False", 0, OLdVal)
                            ' Old dates are formatted with DateFormatStore, the format GetFldVal
                            ' uses for a DateTimePicker, so an unchanged date compares equal.
                            If Me.Item(CType(cntr, Short)).pDataType = SqlDbType.DateTime AndAlso IsDate(OLdVal) Then OLdVal = Format(CDate(OLdVal), DateFormatStore)
                            If OLdVal <> Trim(sAuditDetailValStr) Then
                                ' TmpId still 0 means no header row has been added yet; the key
                                ' drawn here is shared by all detail rows of this save.
                                If TmpId = 0 Then
                                    sAuditFldStr = "Audit_Type, Form_Name, Audit_Date, Audit_Time, Key_Code, Audit_Code, CoCode , YearID , UserId , EntryDate "
                                    TmpId = GetKey("GetKey", 3)
                                    sAuditValStr = " 'Edited', '" & FormNm & "', " & ModVariable.DFStart & Format(Now, DateFormatStore) & ModVariable.DFEnd & ", " & ModVariable.DFStart & _
                                                    Format(Now, DateTimeFormat) & ModVariable.DFEnd & ", " & CStr(PkVal) & ", '" & CStr(TmpId) & "' , " & CoCode & " , " & CStr(YearID) & _
                                                    " , " & CStr(UserID) & " , " & ModVariable.DFStart & Format(Now, DateFormatStore) & ModVariable.DFEnd & " "
                                    tmpAuditString = " Insert Into tblAudit_Main( " & sAuditFldStr & " ) VALUES ( " & sAuditValStr & " )  ;  "
                                    sAuditFldStr = ""
                                    sAuditValStr = ""
                                End If
                                ValAs_TxtBox = Me.Item(CType(cntr, Short)).pControlNm
                                ' For a combo, the codes are swapped for the text shown. The new
                                ' text is read first; then the stored value is selected for a
                                ' moment to read its text, and the user's choice is put back.
                                ' Example with type 0: new value 7 shows B, stored 3 shows A, so
                                ' the row records A to B. The temporary change can fire the
                                ' combo's selection events, and the new value must be numeric for
                                ' the Long conversion.
                                If TypeOf ValAs_TxtBox Is ComboBox Then
                                    aCmbContoll = CType(ValAs_TxtBox, ComboBox)
                                    If Me.Item(CType(cntr, Short)).pComboValueType = 0 Then
                                        ids = CType(sAuditDetailValStr, Long)
                                        sAuditDetailValStr = aCmbContoll.Text
                                        aCmbContoll.SelectedValue = DwNaviMain.Item(0).Item(Me.Item(CType(cntr, Short)).pFldName)
                                        OLdVal = aCmbContoll.Text
                                        aCmbContoll.SelectedValue = ids
                                    ElseIf Me.Item(CType(cntr, Short)).pComboValueType = 1 Then
                                        ids = CType(sAuditDetailValStr, Long)
                                        sAuditDetailValStr = aCmbContoll.Text
                                        aCmbContoll.SelectedIndex = CType(DwNaviMain.Item(0).Item(Me.Item(CType(cntr, Short)).pFldName), Integer)
                                        OLdVal = aCmbContoll.Text
                                        aCmbContoll.SelectedIndex = CType(ids, Integer)
                                    ElseIf Me.Item(CType(cntr, Short)).pComboValueType = 2 Then
                                        OLdVal = DwNaviMain.Item(0).Item(sAuditDetailStr).ToString.Trim
                                        sAuditDetailValStr = sAuditDetailValStr
                                    End If
                                    aCmbContoll = Nothing
                                ElseIf TypeOf ValAs_TxtBox Is CheckBox Then
                                    aCheckContoll = CType(ValAs_TxtBox, CheckBox)
                                    If Not String.IsNullOrEmpty(DwNaviMain.Item(0).Item(Me.Item(CType(cntr, Short)).pFldName).ToString) Then
                                        CheckBoxNewVal = CBool(IIf(IsDBNull(DwNaviMain.Item(0)(sAuditDetailStr)) = True, False, _
                                        IIf(DwNaviMain.Item(0)(sAuditDetailStr) = True, True, False)))

                                        ' Only when the box state differs from the stored value
                                        ' are the raw stored text and True or False recorded;
                                        ' otherwise the "1" and "0" forms stay.
                                        If aCheckContoll.CheckState <> IIf(CheckBoxNewVal = True, 1, 0) Then
                                            OLdVal = DwNaviMain.Item(0).Item(sAuditDetailStr).ToString.Trim
                                            sAuditDetailValStr = IIf(aCheckContoll.CheckState, True, False)
                                        End If
                                    End If
                                    aCheckContoll = Nothing
                                End If
                                ValAs_TxtBox = Nothing
                                ' An empty new value becomes the literal ''; any other value has
                                ' its quotes handled as pReplaceStr says and is then wrapped in
                                ' single quotes.
                                If sAuditDetailValStr = "" Then
                                    sAuditDetailValStr = "''"
                                Else
                                    If Me.Item(CType(cntr, Short)).pReplaceStr = True Then
                                        sAuditDetailValStr = ReplaceQuata(sAuditDetailValStr)
                                    Else
                                        sAuditDetailValStr = sAuditDetailValStr.Replace("'", "''")
                                    End If
                                    sAuditDetailValStr = "'" & sAuditDetailValStr & "'"
                                End If
                                ' The field name is written with a trailing space inside its
                                ' quotes, and the old value has its single quotes doubled.
                                sAuditValStr = " " & iAuditPos & ", " & CStr(TmpId) & ", '" & Me.Item(CType(cntr, Short)).pFldName & " ', '" & OLdVal.Replace("'", "''") & "', " & _
                                                    sAuditDetailValStr & " ,''"
                                tmpAuditString = tmpAuditString & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) " & _
                                                    " VALUES ( " & sAuditValStr & " )  ;  "
                                iAuditPos = iAuditPos + 1
                                sAuditFldStr = ""
                                sAuditValStr = ""
                            End If
                        End If
                        ' The filter is put back for every updatable field, changed or not, and
                        ' applied again on the next pass.
                        DwNaviMain.RowFilter = ""
                    End If
                End If
            Next
            Make_Audit_String = tmpAuditString
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function

    ''' <summary>
    ''' Builds "UPDATE MainTblNm Set a = 'x', b = 'y' , UpdateDate = ... Where" the current key,
    ''' CoCode and YearID from the updatable bound fields. A duplicate or an empty required value
    ''' shows a message and returns "", which callers can take as cancel. When a grid and SubTblNm
    ''' are set, the detail rows are deleted and inserted again by appending
    ''' MakeInsertStringForGrid.
    ''' </summary>
    Public Function MakeUpdateString() As String
        'Make Update String For Update Function'
        MakeUpdateString = ""
        Dim sUpdateFldStr As String
        Dim sUpdateValSTor As String
        Dim sUpdateFldName As String
        Dim sUpdateFldVal As String
        Dim iCValStor As Integer
        Dim sStrFromDate As String
        Dim sStrToDate As String
        Dim sUpdateString As String

        Try
            sUpdateString = ""
            sUpdateFldStr = ""
            sUpdateFldVal = ""
            sUpdateFldName = ""
            sUpdateValSTor = ""

            'All Fild In Make insert Or update Or update'
            For iCValStor = 1 To ObjMain.Count
                If Me.Item(CType(iCValStor, Short)).pFormFieldType = 1 Then

                    'For Updat Only If Teh Updat fild Flag Derectry Set
                    'This Variable IN Update Fild Proparty'
                    If Me.Item(CType(iCValStor, Short)).pUpdatFld = True Then
                        'Get Filed Name '
                        sUpdateFldName = ""
                        sUpdateFldVal = ""
                        sUpdateFldName = Me.Item(CType(iCValStor, Short)).pFldName

                        'Get Fild Data From Controll'
                        sUpdateFldVal = GetFldVal(iCValStor)

                        'Update Query'
                        If sUpdateFldVal Is Nothing Then
                            sUpdateFldVal = "0"
                        Else
                            If Me.Item(CType(iCValStor, Short)).pDataType = SqlDbType.VarChar Then
                                sUpdateFldVal = sUpdateFldVal.Trim
                            ElseIf Me.Item(CType(iCValStor, Short)).pDataType = SqlDbType.Decimal Then
                                If IsNumeric(sUpdateFldVal) Then
                                    sUpdateFldVal = sUpdateFldVal
                                Else
                                    sUpdateFldVal = CType(Val(sUpdateFldVal), String)
                                End If
                            ElseIf Me.Item(CType(iCValStor, Short)).pDataType = SqlDbType.Int Then
                                If IsNumeric(sUpdateFldVal) Then
                                    sUpdateFldVal = sUpdateFldVal
                                Else
                                    sUpdateFldVal = CType(Val(sUpdateFldVal), String)
                                End If
                            ElseIf Me.Item(CType(iCValStor, Short)).pDataType = SqlDbType.DateTime Then
                                sUpdateFldVal = sUpdateFldVal.Trim
                            End If
                        End If
                        ' Bit fields get no conversion in this function, so a CheckBox is written
                        ' as its CheckState number in quotes, for example '1'.
                        If sUpdateFldVal = "" Then
                            'Update Query'
                            sUpdateFldVal = "''"
                        Else
                            If Me.Item(CType(iCValStor, Short)).pReplaceStr = True Then
                                sUpdateFldVal = ReplaceQuata(sUpdateFldVal)
                            Else
                                sUpdateFldVal = sUpdateFldVal.Replace("'", "''")
                            End If
                            ' Dates are wrapped in ModVariable.DFStart and DFEnd instead of single
                            ' quotes, so one builder serves both database kinds chosen elsewhere
                            ' by pDataBase_Type.
                            If Me.Item(CType(iCValStor, Short)).pDataType = SqlDbType.DateTime Then
                                sUpdateFldVal = " " & ModVariable.DFStart & sUpdateFldVal & ModVariable.DFEnd & " "
                            Else
                                sUpdateFldVal = "'" & sUpdateFldVal & "'"
                            End If

                        End If

                        'Check Duplicate
                        If Me.Item(CType(iCValStor, Short)).pCheckDuplicate Then
                            ' Called with PkVal and PkNm so the record being edited is not counted
                            ' as its own duplicate; the duplicate test runs before the empty test
                            ' here, the reverse of MakeInsertString.
                            If CheckDuplicate(sUpdateFldName, sUpdateFldVal, PkVal, PkNm) Then
                                MsgBox(sUpdateFldName & " Duplicate Value Not Allowed")
                                MakeUpdateString = ""
                                Exit Function
                            End If
                        End If

                        'Check Empty Or Value 0
                        If Me.Item(CType(iCValStor, Short)).pCheckEmpty Then
                            ' The test comes after quoting, which is why "''" counts as empty.
                            If sUpdateFldVal = "" Or sUpdateFldVal = "''" Then
                                MsgBox(sUpdateFldName & " Field Not Allowed")
                                MakeUpdateString = ""
                                Exit Function
                            End If
                        End If

                        If sUpdateValSTor = "" Then
                            'This Text For Upadate Is Fitter
                            sUpdateValSTor = sUpdateFldName & " = " & sUpdateFldVal
                        Else
                            sUpdateValSTor = sUpdateValSTor & ", " & sUpdateFldName & " = " & sUpdateFldVal
                        End If
                    End If
                End If
            Next

            ' With no updatable fields the UPDATE text stays empty, yet the grid part may still be
            ' appended after the separator.
            If sUpdateValSTor <> "" Then
                sUpdateValSTor = sUpdateValSTor & " , UpdateDate = " & ModVariable.DFStart & Format(Now, _
                DateFormatStore) & ModVariable.DFEnd & " "
                sUpdateString = " UPDATE " & MainTblNm & " Set " & sUpdateValSTor & " Where " & PkNm & " = " & PkVal & " AND CoCode = " & CoCode & " AND YearID = " & YearID
            End If

            If m_GridName Is Nothing Then
                MakeUpdateString = sUpdateString
                Exit Function
            End If
            If SubTblNm = "" Then
                MakeUpdateString = sUpdateString
                Exit Function
            End If

            MakeUpdateString = sUpdateString & "  ;   " & MakeInsertStringForGrid()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function
    ''' <summary>
    ''' Builds "INSERT INTO MainTblNm (fields, key, CoCode, YearID, UserId, EntryDate) VALUES (...)"
    ''' from the fields marked SaveFld. A blank required value, or a duplicate in add mode, shows a
    ''' message, sets HandelCancelEvent and returns "". A new key is drawn into PkVal before the
    ''' grid part is built, so the detail rows take that key as their foreign key; PkVal keeps the
    ''' new key even if the insert is never run.
    ''' </summary>
    Public Function MakeInsertString() As String
        'Make Insert Data String Arangment'
        MakeInsertString = ""
        Dim sInsertFldStr As String
        Dim sInsertValSTor As String
        Dim sInsertFldName As String
        Dim sInsertFldVal As String
        Dim iCValStor As Integer
        Dim sStrFromDate As String
        Dim sStrToDate As String
        Dim sInsertString As String

        Try
            sInsertString = ""
            sInsertFldStr = ""
            sInsertValSTor = ""
            sInsertFldName = ""
            sInsertFldVal = ""
            For iCValStor = 1 To ObjMain.Count


                If Me.Item(CType(iCValStor, Short)).pFormFieldType = 1 Then


                    'For Updat Only If Teh Updat fild Flag Derectry Set

                    If Me.Item(CType(iCValStor, Short)).pSaveFld = True Then

                        'Get Filed Name'
                        sInsertFldName = ""
                        sInsertFldVal = ""
                        sInsertFldName = Me.Item(CType(iCValStor, Short)).pFldName

                        'Get Fild Data From Controll'

                        sInsertFldVal = GetFldVal(iCValStor)

                        'Insert String'
                        If sInsertFldVal Is Nothing Then
                            sInsertFldVal = "0"
                        Else
                            If Me.Item(CType(iCValStor, Short)).pDataType = SqlDbType.VarChar Then
                                sInsertFldVal = sInsertFldVal.Trim
                            ElseIf Me.Item(CType(iCValStor, Short)).pDataType = SqlDbType.Decimal Then
                                If IsNumeric(sInsertFldVal) Then
                                    sInsertFldVal = sInsertFldVal
                                Else
                                    sInsertFldVal = CType(Val(sInsertFldVal), String)
                                End If
                            ElseIf Me.Item(CType(iCValStor, Short)).pDataType = SqlDbType.Int Then
                                If IsNumeric(sInsertFldVal) Then
                                    sInsertFldVal = sInsertFldVal
                                Else
                                    sInsertFldVal = CType(Val(sInsertFldVal), String)
                                End If
                            ElseIf Me.Item(CType(iCValStor, Short)).pDataType = SqlDbType.DateTime Then
                                sInsertFldVal = sInsertFldVal.Trim
                            ElseIf Me.Item(CType(iCValStor, Short)).pDataType = SqlDbType.Bit Then
                                ' The CheckState number from GetFldVal goes through CBool, so "1"
                                ' and "2" map to TrueValue and "0" to FalseValue.
                                sInsertFldVal = CStr(IIf(CBool(sInsertFldVal) = True, ModVariable.TrueValue, ModVariable.FalseValue))
                            End If
                        End If

                        'Insert Query'
                        If sInsertFldVal = "" Then
                            'Insert Query'
                            sInsertFldVal = "''"
                        Else
                            If Me.Item(CType(iCValStor, Short)).pReplaceStr = True Then
                                sInsertFldVal = ReplaceQuata(sInsertFldVal)
                            Else
                                sInsertFldVal = sInsertFldVal.Replace("'", "''")
                            End If
                            If Me.Item(CType(iCValStor, Short)).pDataType = SqlDbType.DateTime Then
                                sInsertFldVal = " " & ModVariable.DFStart & sInsertFldVal & ModVariable.DFEnd & " "
                            Else
                                sInsertFldVal = "'" & sInsertFldVal & "'"


                            End If
                        End If

                        'Check And Replace'


                        If Me.Item(CType(iCValStor, Short)).pCheckEmpty Then
                            If sInsertFldVal.Trim = "" Or sInsertFldVal.Trim = "''" Then
                                MsgBox(sInsertFldName & " Blank Field Not Allowed")
                                MakeInsertString = ""
                                ModVariable.HandelCancelEvent = True
                                Exit Function
                            End If
                        End If

                        'Check Duplicate'
                        If Me.Item(CType(iCValStor, Short)).pCheckDuplicate Then
                            ' Duplicates are checked only while the global Command is in add mode,
                            ' and without excluding any key.
                            If Command = ArCommand.ArCommandAdd Then
                                If CheckDuplicate(sInsertFldName, sInsertFldVal) Then
                                    MsgBox(sInsertFldName & " Duplicate Value Not Allowed")
                                    MakeInsertString = ""
                                    ModVariable.HandelCancelEvent = True
                                    Exit Function
                                End If
                            End If
                        End If


                        If sInsertFldStr = "" Then
                            sInsertFldStr = sInsertFldName
                        Else
                            sInsertFldStr = sInsertFldStr & ", " & sInsertFldName
                        End If


                        If sInsertValSTor = "" Then
                            'This Text For Upadate Is Fitter'
                            sInsertValSTor = sInsertFldVal
                        Else
                            sInsertValSTor = sInsertValSTor & ", " & sInsertFldVal
                        End If
                    End If
                End If
            Next

            'Insert String'
            If sInsertFldStr <> "" Then
                'Check Control'

                'Insert Query'
                sInsertFldStr = sInsertFldStr & ", " & PkNm & " , CoCode , YearID , UserId , EntryDate "
                ' The key is drawn only when at least one saved field exists; otherwise PkVal
                ' keeps its old value for the grid part.
                PkVal = CInt(GetKey("GetKey", 3))
                FrmSlipEntry.StatusBar.Items("PkVal").Text = PkVal

                ' The new key is written as a quoted literal such as '12', while CoCode and YearID
                ' are written bare.
                sInsertValSTor = sInsertValSTor & ", '" & PkVal & "' , " & CoCode & " , " & YearID & " , '" & CStr(UserID) & "' , " & ModVariable.DFStart & Format(Now, DateFormatStore) & ModVariable.DFEnd & " "
                sInsertString = " INSERT INTO " & MainTblNm & " ( " & sInsertFldStr & " ) VALUES ( " & sInsertValSTor & " ) "
                sInsertFldStr = ""
                sInsertValSTor = ""
            End If

            If m_GridName Is Nothing Then
                MakeInsertString = sInsertString
                Exit Function
            End If
            If SubTblNm = "" Then
                MakeInsertString = sInsertString
                Exit Function
            End If

            MakeInsertString = sInsertString & "  ;  " & MakeInsertStringForGrid()
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function
    ''' <summary>
    ''' Returns one batch for the detail table: first a delete of every detail row for PkVal, CoCode
    ''' and YearID, then one INSERT for each grid row except the last new-row line. If the grid has
    ''' no rows it returns Nothing, which the callers' concatenation treats as empty, so no delete
    ''' is sent and existing detail rows stay.
    ''' </summary>
    Public Function MakeInsertStringForGrid() As String
        'Return Value IN String Type
        'This Function Make Insert And Delete String
        'for Grid Fild Data Insert Query'
        'Query Show Go To Base String'
        'This Function Type Is Excicuchen jo Eka Guru Sanepe Change Karnar Asel Trr Update Kara
        'It Sub Data Insert or Delete Its Ok Tosub data Delete ani puni insert hoil'
        Dim iCValStor As Integer
        Dim Grd As DataGridView
        Dim sInsertFldStr As String
        Dim sInsertValSTor As String
        Dim sInsertFldName As String
        Dim sInsertFldVal As String
        Dim sInsertString As String
        Dim sDeleteStr As String
        Dim iGridVall As Integer
        Dim sSubTblPkVal As String

        Try
            Grd = CType(GridName, DataGridView)

            Grd.EndEdit()
            If Grd.RowCount < 1 Then Exit Function
            sInsertString = ""
            sInsertFldStr = ""
            sInsertValSTor = ""
            sInsertFldName = ""
            sInsertFldVal = ""
            sSubTblPkVal = ""
            sDeleteStr = ""

            'For delet Function When in update operation Old Data Removr
            sDeleteStr = " Delete From " & SubTblNm & " Where " & FkNm & " = " & PkVal & " AND CoCode = " & CoCode & " AND YearID = " & YearID & "  ;  "

            'for Row Go to X and Y Vectr'
            For iGridVall = 0 To Grd.RowCount - 2
                iCValStor = 0

                'For Fld' In navi Table Incriment
                For i As Integer = 1 To ObjMain.Count
                    If Me.Item(CType(i, Short)).pFormFieldType = 2 Then

                        'For Updat Only If Teh Updat fild Flag Derectry Set
                        If Me.Item(CType(i, Short)).pSaveFld = True Then
                            'Get Filed Name
                            sInsertFldName = ""
                            sInsertFldVal = ""

                            sInsertFldName = Me.Item(CType(i, Short)).pFldName
                            ' Each value is read by the field name used as the grid column name,
                            ' so AddCol names must match the grid columns built by CreateGrid.
                            sInsertFldVal = CStr(Grd.Item(sInsertFldName, iGridVall).Value)
                            'Insert String
                            If sInsertFldVal Is Nothing Then
                                sInsertFldVal = "0"
                            Else
                                If Me.Item(CType(i, Short)).pDataType = SqlDbType.VarChar Then
                                    sInsertFldVal = sInsertFldVal.Trim
                                ElseIf Me.Item(CType(i, Short)).pDataType = SqlDbType.Decimal Then
                                    If IsNumeric(sInsertFldVal) Then
                                        sInsertFldVal = sInsertFldVal
                                    Else
                                        sInsertFldVal = CType(Val(sInsertFldVal), String)
                                    End If
                                ElseIf Me.Item(CType(i, Short)).pDataType = SqlDbType.Int Then
                                    If IsNumeric(sInsertFldVal) Then
                                        sInsertFldVal = sInsertFldVal
                                    Else
                                        sInsertFldVal = CType(Val(sInsertFldVal), String)
                                    End If
                                ElseIf Me.Item(CType(i, Short)).pDataType = SqlDbType.DateTime Then
                                    sInsertFldVal = sInsertFldVal.Trim
                                ElseIf Me.Item(CType(i, Short)).pDataType = SqlDbType.Bit Then
                                    ' Bit columns go through CBool, so the cell text must be True,
                                    ' False or numeric.
                                    sInsertFldVal = CStr(IIf(CBool(sInsertFldVal) = True, ModVariable.TrueValue, ModVariable.FalseValue))
                                End If
                            End If

                            If Me.Item(CType(i, Short)).pCheckEmpty = True Then
                                ' When a required column of a row is "0" or empty, the jump skips
                                ' that whole row: no INSERT is written and the loop moves on after
                                ' clearing the row's buffers.
                                If sInsertFldVal = "0" Or sInsertFldVal = "" Then
                                    GoTo ContinueNext
                                End If
                            End If

                            'Insert Query
                            If sInsertFldVal Is Nothing Or sInsertFldVal = "" Then
                                'Insert Query
                                sInsertFldVal = "''"
                            Else
                                If Me.Item(CType(i, Short)).pDataType = SqlDbType.DateTime Then
                                    sInsertFldVal = " " & ModVariable.DFStart & sInsertFldVal & ModVariable.DFEnd & " "
                                Else
                                    ' In the grid path every non-date value goes through
                                    ' ReplaceQuata, since AddCol never sets pReplaceStr.
                                    sInsertFldVal = "'" & ReplaceQuata(sInsertFldVal) & "'"
                                End If
                            End If

                            If sInsertFldStr = "" Then
                                sInsertFldStr = sInsertFldName
                            Else
                                sInsertFldStr = sInsertFldStr & ", " & sInsertFldName
                            End If

                            If sInsertValSTor = "" Then
                                sInsertValSTor = sInsertFldVal
                            Else
                                sInsertValSTor = sInsertValSTor & ", " & sInsertFldVal
                            End If
                        End If
                        iCValStor = iCValStor + 1
                    End If
                Next

                If sInsertFldStr <> "" Then
                    ' Each inserted row gets its own new key in SubTblPkName, while FkNm gets
                    ' PkVal to tie it to the main record; FkVal ends up holding the key of the
                    ' last row written.
                    FkVal = CInt(GetKey("GetKey", 3))
                    sInsertFldStr = sInsertFldStr & ", " & FkNm & " , " & SubTblPkName & " , CoCode , YearID , UserID , EntryDate "


                    ' The order of these values must match the column list built just above:
                    ' foreign key, row key, CoCode, YearID, user and entry date.
                    sInsertValSTor = sInsertValSTor & ", '" & PkVal & "' , '" & FkVal & "' , " & CoCode & " , " & YearID & " , '" & CStr(UserID) & "' , " & ModVariable.DFStart & Format(Now, DateFormatStore) & ModVariable.DFEnd & " "
                    sDeleteStr = sDeleteStr & "  INSERT INTO " & SubTblNm & " ( " & sInsertFldStr & " ) VALUES ( " & sInsertValSTor & " )  ;  "
                End If
ContinueNext:
                ' Cleared on every pass, including rows skipped by the jump, so no values leak
                ' from one grid row into the next.
                sInsertValSTor = ""
                sInsertFldStr = ""

            Next
            MakeInsertStringForGrid = sDeleteStr
        Catch ex As Exception
            ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name, _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString, _
            ex.Message, ex.Source, BtMsgType.BtError, True)
        End Try
    End Function
End Class
End Namespace
