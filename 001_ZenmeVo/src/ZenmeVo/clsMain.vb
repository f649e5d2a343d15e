Imports UsrRegister
Namespace ZenmeVo
''' <summary>
''' Wraps a UsrRegister.CollectionClass of field descriptors and uses them to drive a data-entry
''' form: Add registers form controls (type 1), AddCol registers grid columns (type 2) and
''' AddDeleteCheck registers reference checks (type 3). FillNaviGator loads the key list and the
''' full rows from SearchQry, GetRecordPos moves through them and copies one record into the
''' controls, and the Make*String methods turn the controls back into INSERT, UPDATE and audit SQL.
''' Errors are logged through ModErrorHand.ErrorLogWrite and are not rethrown.
''' </summary>
Friend Class clsMain
    Implements ICollectionEx

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''''''''''''  Collection Class for Fild Set Up  '''''''''''''''''''''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''


#Region "Collection Class for Fild Set Up"

    ''' <summary>
    ''' Holds every descriptor added through Add, AddCol, AddDeleteCheck and AddForm; the loops in
    ''' this class walk it by index from 1 to Count and branch on each entry's pFormFieldType.
    ''' </summary>
    Private ObjMain As UsrRegister.CollectionClass
    ''' <summary>
    ''' Scratch SQL text shared by FillNaviGator, CheckDuplicate, GetMainWhr and GetSubWhr; each of
    ''' them overwrites it before use, so it carries nothing from one call to the next.
    ''' </summary>
    Private sQry As String
    ''' <summary>
    ''' Kept as Object and cast to DataGridView where it is used; a non-Nothing value also enables
    ''' the child-table branches in GetRecordPos, DeleteRecord, MakeUpdateString and
    ''' MakeInsertString.
    ''' </summary>
    Private m_GridName As Object
    Private m_ToolBar As Object
    ''' <summary>
    ''' Passed as the connection selector to each clsConnection.RecordExist and FillDataTable call;
    ''' RunOnes turns the initial 0 into 3.
    ''' </summary>
    Private m_FormConectionType As Integer
    Private m_FkNm As String
    ''' <summary>
    ''' Zero-based row index into table 0 of DsPos for the record on screen; GetRecordPos reads it
    ''' as its starting point and writes the clamped result back.
    ''' </summary>
    Private m_iPos As Integer
    Private m_PKNm As String
    Private m_SubTblPkName As String
    ''' <summary>
    ''' In DeleteRecord, delete checks of type 2 compare against this value; MakeInsertStringForGrid
    ''' overwrites it with a fresh key for each grid row it inserts.
    ''' </summary>
    Private m_FkVal As Integer
    ''' <summary>
    ''' Key of the record on screen; GetRecordPos sets it from DsPos and MakeInsertString sets it
    ''' from GetKey; DeleteRecord does nothing while it is 0.
    ''' </summary>
    Private m_PkVal As Integer
    ''' <summary>
    ''' Full query for the form's rows; FillNaviGator runs it as is and also reuses its WHERE clause
    ''' against MainTblNm.
    ''' </summary>
    Private m_SearchQry As String
    Private m_MainQuery As String
    Private m_SubQuery As String
    Private m_SubTblNm As String
    Private m_MainTblNm As String
    ''' <summary>
    ''' Published navigation data: GetRecordPos and RecordCuruntPosition reload DsPos from here on
    ''' every call, so whatever a caller assigns through pDsPos becomes the set that navigation
    ''' walks.
    ''' </summary>
    Private m_DsPos As Object
    Private m_DsNaviMain As Object
    Private m_RightSave As Boolean
    Private m_RightDelete As Boolean
    Private m_RightEdit As Boolean
    Private m_RightAdd As Boolean
    ''' <summary>
    ''' Rows returned by SearchQry; DwNaviMain is a view over its table 0 that GetRecordPos and
    ''' Make_Audit_String filter to a single key and then reset to no filter.
    ''' </summary>
    Private DsNaviMain As DataSet
    ''' <summary>
    ''' Holds only the PkNm column of MainTblNm in key order, so a row index here is the navigation
    ''' position.
    ''' </summary>
    Private DsPos As DataSet
    Private DwNaviMain As DataView

#Region "Raise Event For Insert Informaction Before Save, Edit And Delete "
    ''' <summary>
    ''' Only the On_* methods below raise these events, so the owning form or toolbar code decides
    ''' when each stage of add, save, edit or delete is announced to its handlers.
    ''' </summary>
    Public Event Begin_Add()
    Public Event Begin_Save()
    Public Event Begin_Edit()
    Public Event Begin_Delete()
    Public Event End_Save()
    Public Event End_ADD()
    Public Event End_Delete()
    Public Event After_Record_Moved()
#End Region

#Region "Call Propartys And Method"
    ''' <summary>
    ''' Exceptions are written to the error log and the instance is still returned; the same
    ''' catch-and-log pattern runs through the whole class.
    ''' </summary>
    Sub New()
        Try
            ObjMain = New UsrRegister.CollectionClass
            ' RunOnes must run after ObjMain is created so the empty DataSets exist before
            ' FillNaviGator clears their tables.
            RunOnes()
        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the state that later calls assume: a connection type and two empty DataSets that
    ''' FillNaviGator can clear and refill.
    ''' </summary>
    Private Sub RunOnes()
        Try

            ' At construction the Integer field still holds 0, so this always sets 3; callers can
            ' change the value afterwards through FormConectionType.
            If Me.FormConectionType = 0 Then
                Me.FormConectionType = 3
            End If

            ' Fresh DataSets let the first FillNaviGator call run Tables.Clear without a null
            ' check.
            DsNaviMain = New DataSet
            DsPos = New DataSet
        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    ''' <summary>
    ''' Public so outside code can raise Begin_Add at the point in its own add flow where
    ''' subscribers should run; the other On_* wrappers work the same way for their events.
    ''' </summary>
    Public Sub On_Begin_Add()
        RaiseEvent Begin_Add()
    End Sub

    Public Sub On_Begin_Save()
        RaiseEvent Begin_Save()
    End Sub

    Public Sub On_Begin_Edit()
        RaiseEvent Begin_Edit()
    End Sub

    Public Sub On_Begin_Delete()
        RaiseEvent Begin_Delete()
    End Sub

    Public Sub On_End_Save()
        RaiseEvent End_Save()
    End Sub

    Public Sub On_End_ADD()
        RaiseEvent End_ADD()
    End Sub

    Public Sub On_End_Delete()
        RaiseEvent End_Delete()
    End Sub

    Public Sub On_After_Record_Moved()
        RaiseEvent After_Record_Moved()
    End Sub

    ''' <summary>
    ''' Passes "TLLast" with 0 to ModMain.ToolClickHandel, which handles it the same way as a
    ''' toolbar click on that key.
    ''' </summary>
    Public Sub On_Record_Moved_Last()
        ModMain.ToolClickHandel("TLLast", 0)
    End Sub

#End Region

#Region "Collection Class Define Methode And Propertys "

    Default Public ReadOnly Property Item(ByVal Index As Short) As UsrRegister.clsFieldProparty
        Get
            Try
                ' The Index is passed straight to the inner collection; the loops in this class
                ' index it from 1 to Count.
                Item = ObjMain.Item(Index)
            Catch ex As Exception
                ' On any failure the caller gets Nothing, so code that reads a member of the
                ' result, such as pFldName, fails at that point and ends up in its own catch
                ' block.
                Item = Nothing
                UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
            End Try
        End Get
    End Property

    Public ReadOnly Property FormItem(ByVal Index As String) As UsrRegister.ClsFormProparty
        Get
            Try
                ' AddForm stores form entries keyed by FormKey, so Index is expected to be that
                ' key in text form.
                FormItem = ObjMain.FormItem(Index)
            Catch ex As Exception
                FormItem = Nothing
                UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
            End Try
        End Get
    End Property

#End Region

#End Region

    Public Property FormConectionType() As Integer
        Get
            Return Me.m_FormConectionType
        End Get
        Set(ByVal value As Integer)
            Me.m_FormConectionType = value
        End Set
    End Property

    ''' <summary>
    ''' Column name that every generated statement uses in its WHERE clause and that each RowFilter
    ''' on DwNaviMain uses, so it must exist in both MainTblNm and the SearchQry result.
    ''' </summary>
    Public Property PkNm() As String
        Get
            Return Me.m_PKNm
        End Get
        Set(ByVal value As String)
            Me.m_PKNm = value
        End Set
    End Property

    Public Property FkNm() As String
        Get
            ' Column in SubTblNm that links child rows to the parent; DeleteRecord and
            ' MakeInsertStringForGrid match it against PkVal.
            Return Me.m_FkNm
        End Get
        Set(ByVal value As String)
            Me.m_FkNm = value
        End Set
    End Property

    Public Property SearchQry() As String
        Get
            ' Setting this property does more than store the text; see the setter for the reload
            ' it triggers.
            Return m_SearchQry
        End Get
        Set(ByVal value As String)
            Try
                ' The new text is stored before the empty check, so an empty value still replaces
                ' the previous query even though no reload follows.
                Me.m_SearchQry = value
                If value = "" Then
                    MsgBox("Search Query Not Found ...")
                    Exit Property
                End If
                ' The reload runs only for non-empty text and rebuilds DsPos, DsNaviMain and
                ' DwNaviMain from the new query.
                Call Me.FillNaviGator()
                ' After a reload the form is put into add mode, which MakeInsertString uses to
                ' decide whether duplicate checks apply.
                ModVariable.Command = ModVariable.ArCommand.ArCommandAdd
            Catch ex As Exception
                UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
            End Try

        End Set
    End Property

    Private Property SubQuery() As String
        Get
            Return m_SubQuery
        End Get
        Set(ByVal value As String)
            Me.m_SubQuery = value
        End Set
    End Property

    Private Property MainQuery() As String
        Get
            Return m_MainQuery
        End Get
        Set(ByVal value As String)
            Me.m_MainQuery = value
        End Set
    End Property

    Public Property iPos() As Integer
        Get
            ' GetRecordPos treats an explicit position of 0 as "use this value", so this is how a
            ' caller sets a starting row other than 0 before a TLCurPos move.
            Return m_iPos
        End Get
        Set(ByVal value As Integer)
            Me.m_iPos = value
        End Set
    End Property

    Public Property PkVal() As Integer
        Get
            ' Filled as text from the DsPos row and converted to Integer on assignment; a key that
            ' is not numeric raises an error inside GetRecordPos.
            Return m_PkVal
        End Get
        Set(ByVal value As Integer)
            Me.m_PkVal = value
        End Set
    End Property


    Public Property FkVal() As Integer
        Get
            ' Besides its role in delete checks, this holds the key given to the last grid row by
            ' MakeInsertStringForGrid.
            Return m_FkVal
        End Get
        Set(ByVal value As Integer)
            Me.m_FkVal = value
        End Set
    End Property


    Public Property MainTblNm() As String
        Get
            ' Target of the generated INSERT, UPDATE and DELETE statements and of the key query
            ' that FillNaviGator builds.
            Return m_MainTblNm
        End Get
        Set(ByVal value As String)
            Me.m_MainTblNm = value
        End Set
    End Property

    Public Property SubTblNm() As String
        Get
            ' A non-empty value, together with a grid, turns on the child-row refresh in
            ' GetRecordPos and the child delete and insert statements.
            Return m_SubTblNm
        End Get
        Set(ByVal value As String)
            Me.m_SubTblNm = value
        End Set
    End Property

    Public Property SubTblPkName() As String
        Get
            ' Column that receives the fresh key MakeInsertStringForGrid generates for each
            ' inserted child row.
            Return m_SubTblPkName
        End Get
        Set(ByVal value As String)
            Me.m_SubTblPkName = value
        End Set
    End Property


    ''' <summary>
    ''' Set this Value Like  ---     Dim DsFill As DataSet 
    ''' </summary>
    Public Property pDsNaviMain() As Object
        Get
            ' FillNaviGator stores DwNaviMain here, so after a fill this returns a DataView.
            Return m_DsNaviMain
        End Get
        Set(ByVal value As Object)
            m_DsNaviMain = value
        End Set
    End Property


    Public Property pDsPos() As Object
        Get
            ' Table 0 of the set stored here must contain the PkNm column, because GetRecordPos
            ' and RecordCuruntPosition read keys from it by that name.
            Return m_DsPos
        End Get
        Set(ByVal value As Object)
            m_DsPos = value
        End Set
    End Property

    Public Property RightAdd() As Boolean
        Get
            ' This class only stores the four Right* flags; no method here reads them.
            Return m_RightAdd
        End Get
        Set(ByVal value As Boolean)
            m_RightAdd = value
        End Set
    End Property

    Public Property RightEdit() As Boolean
        Get
            Return m_RightEdit
        End Get
        Set(ByVal value As Boolean)
            m_RightEdit = value
        End Set
    End Property

    Public Property RightDelete() As Boolean
        Get
            Return m_RightDelete
        End Get
        Set(ByVal value As Boolean)
            m_RightDelete = value
        End Set
    End Property

    Public Property RightSave() As Boolean
        Get
            Return m_RightSave
        End Get
        Set(ByVal value As Boolean)
            m_RightSave = value
        End Set
    End Property

    Public Property GridName() As Object
        Get
            Return Me.m_GridName
        End Get
        Set(ByVal value As Object)
            Try
                ' Assigning a grid builds its columns at once from the AddCol entries, so all
                ' AddCol calls must come before this assignment or their columns will be missing.
                Me.m_GridName = value
                ' Reads as "is not Nothing"; assigning Nothing clears the field and builds
                ' nothing.
                If Me.m_GridName Is Nothing = False Then
                    Me.CreateGrid(ObjMain)
                End If
            Catch ex As Exception
                UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
            End Try
        End Set
    End Property

    Public Property ToolBar() As Object
        Get
            Return Me.m_ToolBar
        End Get
        Set(ByVal value As Object)
            ' Stored only; the toolbar state is changed through ModMain.objDataMani, not through
            ' this reference.
            Me.m_ToolBar = value
        End Set
    End Property

    Public Sub Add(ByVal TblName As String, ByVal FldName As String, ByVal DataType As System.Data.SqlDbType, Optional ByVal ControlName As Object = Nothing, Optional ByVal CheckDuplicate As Boolean = False, Optional ByVal UpdateFld As Boolean = True, Optional ByVal SaveFld As Boolean = True, Optional ByVal CheckEmpty As Boolean = False, Optional ByVal ComboValueType As Integer = 0, Optional ByVal CmbTableName As String = "", Optional ByVal CmbDisplayMember As String = "", Optional ByVal CmbValueMember As String = "", Optional ByVal cmbWhereCondition As String = "", Optional ByVal ReplaceQuataString As Boolean = True)
        'ReplaceQuataString = True, Replace ("") to (') 
        Try
            ' Registers one form control bound to a column of TblName as a type 1 entry;
            ' GetFldVal, SetFldVal, ClearControll and the Make*String methods act only on this
            ' type.
            Dim objMem As New clsFieldProparty
            ' Type 1 marks a form control entry; the loops across this class choose their branch
            ' from this value.
            objMem.pFormFieldType = 1
            objMem.pTblName = TblName
            objMem.pFldName = FldName
            objMem.pDataType = DataType
            ' Kept as Object; GetFldVal and SetFldVal pick their conversion from its run-time
            ' control type, and a Nothing control is skipped when loading and clearing.
            objMem.pControlNm = ControlName
            objMem.pReplaceStr = ReplaceQuataString
            objMem.pCheckDuplicate = CheckDuplicate
            objMem.pUpdatFld = UpdateFld
            objMem.pSaveFld = SaveFld
            objMem.pCheckEmpty = CheckEmpty
            ' For ComboBox controls: 0 exchanges SelectedValue, 1 exchanges SelectedIndex, 2
            ' exchanges Text; any other value makes GetFldVal return "" for that combo.
            objMem.pComboValueType = ComboValueType
            objMem.pCmbTabelNm = CmbTableName
            objMem.pCmbValueMember = CmbValueMember
            objMem.pCmbDisplayMember = CmbDisplayMember
            objMem.pCmbWhereCondition = cmbWhereCondition
            ' Entries keep the order they were added, so the first call to Add supplies the value
            ' Make_Audit_String shows after "For :" in the audit form name.
            ObjMain.Add(objMem)

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    Public Sub AddCol(ByVal ColType As Integer, ByVal ColName As String, ByVal ColHeaderText As String, ByVal ColWidth As Integer, ByVal DataType As System.Data.SqlDbType, Optional ByVal CheckDuplicate As Boolean = False, Optional ByVal SaveFld As Boolean = True, Optional ByVal CheckEmpty As Boolean = False, Optional ByVal CmbTableName As String = "", Optional ByVal CmbDisplayMember As String = "", Optional ByVal CmbValueMember As String = "", Optional ByVal cmbWhereCondition As String = "", Optional ByVal cmbList As String = "")
        Try
            ' Registers one grid column as a type 2 entry; ColName is both the grid column name
            ' and the database column, because RefreshGridData and MakeInsertStringForGrid address
            ' cells by that name.
            Dim objMem As New clsFieldProparty
            objMem.pFormFieldType = 2
            objMem.pFldName = ColName
            ' Column kind read by CreateGrid and RefreshGridData: 1 text, 2 combo, 3 check box;
            ' other values add no column.
            objMem.pColType = ColType
            objMem.pColHeaderText = ColHeaderText
            objMem.pColWidth = ColWidth
            objMem.pDataType = DataType
            objMem.pCheckDuplicate = CheckDuplicate
            objMem.pSaveFld = SaveFld
            ' For grid columns CheckEmpty does not reject the save; MakeInsertStringForGrid leaves
            ' out any row whose value here is "" or "0".
            objMem.pCheckEmpty = CheckEmpty
            objMem.pCmbTabelNm = CmbTableName
            objMem.pCmbValueMember = CmbValueMember
            objMem.pCmbDisplayMember = CmbDisplayMember
            objMem.pCmbWhereCondition = cmbWhereCondition
            objMem.pCmbList = cmbList
            ' Fixed to 3 for every grid column, whatever combo arguments were passed.
            objMem.pComboValueType = 3
            ObjMain.Add(objMem)

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    Public Sub AddDeleteCheck(ByVal TblNm As String, ByVal FldNm As String, Optional ByVal PkFkType As Integer = 1)
        Try

            ' Registers a reference check that DeleteRecord runs before deleting; nothing else in
            ' this class reads type 3 entries.
            Dim objMem As New clsFieldProparty
            objMem.pFormFieldType = 3
            objMem.pFldName = FldNm
            objMem.pTblName = TblNm
            ' 1 checks FldNm in TblNm against PkVal, 2 checks it against FkVal; with any other
            ' value the entry checks nothing.
            objMem.pDeleteForPkFk = PkFkType
            ObjMain.Add(objMem)

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    Public Sub AddForm(ByVal FormName As Object, ByVal FormKey As Integer, Optional ByVal IsMdi As Boolean = True, Optional ByVal IsModel As Boolean = False, Optional ByVal FrmObj As Object = Nothing)
        Try
            ' Form entries are stored under FormKey, which lets FormItem look them up by that key.
            Dim objMem As New ClsFormProparty
            objMem.pFormNm = FormName
            ' The key is also kept as text on the entry, in the same form FormItem's string Index
            ' takes.
            objMem.pFormKey = CStr(FormKey)
            objMem.pIsModel = IsModel
            objMem.pIsMdi = IsMdi
            ObjMain.Add(objMem, FormKey)

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    Public Sub Clear()
        Try
            ' Removes every entry of every type, so the field, column and check registrations must
            ' be added again before the form is used.
            ObjMain.Clear()

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    Public Sub Remove(ByRef Index As Object) Implements ICollectionEx.Remove
        Try
            ' Index is passed ByRef straight through to the inner collection.
            ObjMain.Remove(Index)

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    ''' <summary>
    ''' Satisfies ICollectionEx.Add with an empty body; the typed Add overload, AddCol,
    ''' AddDeleteCheck and AddForm are the members that fill ObjMain.
    ''' </summary>
    Private Sub Add(ByRef newObj As Object, Optional ByRef Key As Object = Nothing, Optional ByRef Before As Object = Nothing, Optional ByRef After As Object = Nothing) Implements ICollectionEx.Add
    End Sub

    Public Sub Interface_Clear() Implements ICollectionEx.Clear
        ' Does the same work as Clear, under the interface member name.
        Try
            ObjMain.Clear()

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    Public ReadOnly Property Count() As Integer Implements ICollectionEx.Count
        Get
            Try
                ' When the read fails the property returns 0, the Integer default, so loops over 1
                ' To Count then run no iterations.
                Count = Me.ObjMain.Count
            Catch ex As Exception
                UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
            End Try
        End Get
    End Property

    Private ReadOnly Property ICollectionEx_Item(ByVal Index As Object) As Object
        Get
            Try
                ' Same lookup as Item but typed as Object.
                ICollectionEx_Item = ObjMain.Item(Index)
            Catch ex As Exception
                ICollectionEx_Item = Nothing
                UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
            End Try
        End Get
    End Property

    Private ReadOnly Property ICollectionEx_FormItem(ByVal Index As Object) As Object Implements ICollectionEx.FormItem
        Get
            Try
                ' Interface form of FormItem; returns Nothing when the lookup throws.
                ICollectionEx_FormItem = ObjMain.FormItem(Index)
            Catch ex As Exception
                ICollectionEx_FormItem = Nothing
                UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
            End Try
        End Get
    End Property

#Region "For Auto Saving Form Name ,Lable Name etc ... "

    ''' <summary>
    ''' Turns the control of entry i into the text the SQL builders use, choosing the conversion by
    ''' control type; a Nothing control or a type not listed here gives "", which an Int column then
    ''' turns into "0".
    ''' </summary>
    Private Function GetFldVal(ByVal i As Integer) As String
        GetFldVal = ""

        Try
            Dim strFldVal As String = ""
            Dim obj As New Object
            ' The control comes from the entry, not from a form lookup, so this works for any
            ' control registered through Add.
            obj = Me.Item(i).pControlNm

            If TypeOf (obj) Is TextBox Then
                Dim cntType As TextBox
                cntType = DirectCast(obj, TextBox)
                ' Text made only of spaces becomes ""; other text is returned untrimmed, and
                ' trimming for VarChar is left to the callers.
                strFldVal = (IIf(cntType.Text.Trim = "", "", cntType.Text))
                cntType = Nothing

            ElseIf TypeOf (obj) Is ComboBox Then
                Dim cntType As ComboBox
                cntType = DirectCast(obj, ComboBox)
                If Me.Item(i).pComboValueType = 0 Then
                    ' An empty list yields "0" rather than an error from SelectedValue; value
                    ' types 0 and 1 return a key or index, while 2 returns the visible text.
                    strFldVal = (IIf(cntType.Items.Count = 0, 0, cntType.SelectedValue))
                ElseIf Me.Item(i).pComboValueType = 1 Then
                    strFldVal = (IIf(cntType.Items.Count = 0, 0, cntType.SelectedIndex))
                ElseIf Me.Item(i).pComboValueType = 2 Then
                    strFldVal = cntType.Text
                End If
                cntType = Nothing

            ElseIf TypeOf (obj) Is DateTimePicker Then
                Dim cntType As DateTimePicker
                cntType = DirectCast(obj, DateTimePicker)
                ' Dates are formatted with DateFormatStore, the same format Make_Audit_String
                ' applies to stored dates so the two compare as text.
                strFldVal = Format(cntType.Value, ModVariable.DateFormatStore)
                cntType = Nothing

            ElseIf TypeOf (obj) Is CheckBox Then
                Dim cntType As CheckBox
                cntType = DirectCast(obj, CheckBox)
                ' The CheckState enum converts to its numeric text, giving "0" unchecked, "1"
                ' checked and "2" indeterminate; Make_Audit_String maps stored True/False to 1/0
                ' for this reason.
                strFldVal = (cntType.CheckState)
                cntType = Nothing

            ElseIf TypeOf (obj) Is ListBox Then
                Dim cntType As ListBox
                cntType = DirectCast(obj, ListBox)
                strFldVal = (IIf(cntType.Items.Count = 0, 0, cntType.SelectedItem))
                cntType = Nothing

            ElseIf TypeOf (obj) Is RadioButton Then
                Dim cntType As RadioButton
                cntType = DirectCast(obj, RadioButton)
                ' The Boolean converts to "True" or "False".
                strFldVal = (cntType.Checked)
                cntType = Nothing

            ElseIf TypeOf (obj) Is NumericUpDown Then
                Dim cntType As NumericUpDown
                cntType = DirectCast(obj, NumericUpDown)
                strFldVal = (cntType.Value)
                cntType = Nothing

            ElseIf TypeOf (obj) Is MaskedTextBox Then
                Dim cntType As MaskedTextBox
                cntType = DirectCast(obj, MaskedTextBox)
                strFldVal = (cntType.Text)
                cntType = Nothing

            End If

            ' An empty Int value becomes "0", so numeric columns never receive an empty string;
            ' for other types the value is left as is.
            If Me.Item(i).pDataType = SqlDbType.Char Then
            ElseIf Me.Item(i).pDataType = SqlDbType.Int Then
                If strFldVal = "" Then
                    strFldVal = "0"
                End If


            End If
            obj = Nothing
            Return strFldVal
        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
            ' Any exception gives "", which the callers then treat as an empty field.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Text for the delete audit, where readable values matter: combos give their display Text
    ''' instead of a key, check boxes give True or False, and a MaskedTextBox or other unlisted
    ''' control gives "".
    ''' </summary>
    Private Function GetFldVal_For_Audit(ByVal i As Integer) As String
        GetFldVal_For_Audit = ""

        Try
            Dim strFldVal As String = ""
            Dim obj As New Object
            obj = Me.Item(i).pControlNm

            If TypeOf (obj) Is TextBox Then
                Dim cntType As TextBox
                cntType = DirectCast(obj, TextBox)
                strFldVal = (IIf(cntType.Text.Trim = "", "", cntType.Text))
                cntType = Nothing

            ElseIf TypeOf (obj) Is ComboBox Then
                Dim cntType As ComboBox
                cntType = DirectCast(obj, ComboBox)
                ' With an empty list the value is "0"; otherwise it is what the user sees,
                ' whatever pComboValueType says.
                strFldVal = (IIf(cntType.Items.Count = 0, 0, cntType.Text))
                cntType = Nothing

            ElseIf TypeOf (obj) Is DateTimePicker Then
                Dim cntType As DateTimePicker
                cntType = DirectCast(obj, DateTimePicker)
                strFldVal = Format(cntType.Value, ModVariable.DateFormatStore)
                cntType = Nothing

            ElseIf TypeOf (obj) Is CheckBox Then
                Dim cntType As CheckBox
                cntType = DirectCast(obj, CheckBox)
                strFldVal = (IIf(cntType.Checked = True, True, False))
                cntType = Nothing

            ElseIf TypeOf (obj) Is ListBox Then
                Dim cntType As ListBox
                cntType = DirectCast(obj, ListBox)
                strFldVal = (IIf(cntType.Items.Count = 0, 0, cntType.SelectedItem))
                cntType = Nothing

            ElseIf TypeOf (obj) Is RadioButton Then
                Dim cntType As RadioButton
                cntType = DirectCast(obj, RadioButton)
                strFldVal = (cntType.Checked)
                cntType = Nothing

            ElseIf TypeOf (obj) Is NumericUpDown Then
                Dim cntType As NumericUpDown
                cntType = DirectCast(obj, NumericUpDown)
                strFldVal = (cntType.Value)
                cntType = Nothing

            End If
            obj = Nothing
            Return strFldVal

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Changes quote characters before a value is escaped. Double quotes first become single
    ''' quotes; then, if a single quote sits after position 0, every single quote becomes a double
    ''' quote. Example: It's gives It"s, and ab"c gives ab'c and then ab"c; 'abc, with its only
    ''' quote at index 0, stays 'abc.
    ''' </summary>
    Private Function ReplaceQuata(ByVal sData As String) As String
        ReplaceQuata = ""

        Try
            Dim ReplaceStr As String = ""
            ' An empty string returns at once; a Nothing argument fails on Length and returns ""
            ' from the catch.
            If sData.Length = 0 Then
                ReplaceQuata = ""
                Exit Function
            End If
            ' Chr(34) is the double-quote character.
            ReplaceStr = Chr(34)
            sData = sData.Replace(ReplaceStr, "'")
            ' IndexOf returns -1 when there is no quote and 0 when the quote is first, so both of
            ' those cases take the Else branch, which leaves the text unchanged because no double
            ' quotes remain.
            If sData.IndexOf("'") > 0 Then
                ReplaceQuata = sData.Replace("'", ReplaceStr)
            Else
                ReplaceQuata = sData.Replace(ReplaceStr, "'")
            End If
            Exit Function
        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value stays inside one single-quoted SQL literal; for
    ''' example O'Neil becomes O''Neil, and Nothing becomes "".
    ''' </summary>
    Private Function EscapeSqlText(ByVal sData As String) As String
        If sData Is Nothing Then Return ""
        Return sData.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Moves to a given key, or redisplays the current row: a non-zero iPkVal is looked up in DsPos
    ''' to set iPos, then GetRecordPos loads that row into the controls.
    ''' </summary>
    Public Sub RecordCuruntPosition(ByVal Frm As Form, Optional ByVal iPkVal As Integer = 0, Optional ByVal Obj As Object = Nothing)

        Try
            DsPos = pDsPos

            Dim i As Integer

            ' Linear scan over the key table; when the key is not found iPos keeps its old value
            ' and that row is shown instead.
            If iPkVal <> 0 Then
                For i = 0 To DsPos.Tables(0).Rows.Count - 1
                    If iPkVal = DsPos.Tables(0).Rows(i).Item(PkNm) Then
                        iPos = i
                        Exit For
                    End If
                Next
            End If

            ' TLCurPos leaves the index unchanged, so this only reloads the controls, the grid and
            ' the toolbar state for iPos.
            Call GetRecordPos(Frm, ("TLCurPos"), iPos, Obj)

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    Public Sub RecordMoveFirst(ByVal Frm As Form, Optional ByVal Obj As Object = Nothing)
        Try
            ' Position 0 here means "start from iPos"; TLFirst itself resets the index to 0.
            Call GetRecordPos(Frm, ("TLFirst"), 0, Obj)
        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    Public Sub RecordMoveNext(ByVal Frm As Form, Optional ByVal Obj As Object = Nothing)

        Try
            ' Starts from the stored iPos and steps one row forward; stepping past the last row
            ' switches the form to add mode inside GetRecordPos.
            Call GetRecordPos(Frm, ("TLNext"), 0, Obj)
        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    Public Sub RecordMovePrivious(ByVal Frm As Form, Optional ByVal Obj As Object = Nothing)
        Try
            Call GetRecordPos(Frm, ("TLPrivious"), 0, Obj)

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    Public Sub RecordMoveLast(ByVal Frm As Form, Optional ByVal Obj As Object = Nothing)

        Try
            Call GetRecordPos(Frm, ("TLLast"), 0, Obj)

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    ''' <summary>
    ''' Central navigation. It picks a target row from BType and the stored position, clamps it into
    ''' range, reads the key from DsPos, shows that record through DwNaviMain, and saves the new
    ''' position. Example with 5 rows and iPos 4: TLNext gives 5, which is clamped to 4, so row 4 is
    ''' shown and then TLAdd is clicked; TLPrivious from row 0 gives -1, which is clamped to 0.
    ''' </summary>
    Public Sub GetRecordPos(ByVal Frm As Form, ByVal BType As String, Optional ByVal iPosition As Integer = 0, Optional ByVal Obj As Object = Nothing)

        Dim iRowPos As Integer
        Dim iAddCommand As Boolean
        Try
            DsPos = pDsPos
            ' A position of 0 cannot ask for row 0 directly, because 0 means "use iPos"; callers
            ' reach row 0 with TLFirst.
            If iPosition = 0 Then
                iRowPos = iPos
            Else
                iRowPos = iPosition
            End If

            ' With no key set nothing moves and iPos is left as it was.
            If DsPos Is Nothing Then
                Exit Sub
            End If

            ' An empty key table skips the move entirely; iPos is then set to the starting index
            ' it already had.
            If Not DsPos Is Nothing And DsPos.Tables(0).Rows.Count <> 0 Then
                If BType = "TLFirst" Then
                    iRowPos = 0
                ElseIf BType = "TLNext" Then
                    iRowPos = iRowPos + 1
                ElseIf BType = "TLPrivious" Then
                    iRowPos = iRowPos - 1
                ElseIf BType = "TLLast" Then
                    iRowPos = DsPos.Tables(0).Rows.Count - 1
                ElseIf BType = "TLCurPos" Then
                    iRowPos = iRowPos
                ElseIf BType = "TLDelete" Then
                    iRowPos = (iRowPos - 1)
                End If

                ' Going past the end clamps to the last row and also marks the move as a request
                ' to begin a new record, handled after iPos is saved.
                If iRowPos > DsPos.Tables(0).Rows.Count - 1 Then
                    iRowPos = DsPos.Tables(0).Rows.Count - 1
                    ModVariable.Command = ModVariable.ArCommand.ArCommandAdd
                    iAddCommand = True
                ElseIf iRowPos < 0 Then
                    iRowPos = 0
                End If

                ' The key is read through PkNm and shown in the MDI status bar before any check on
                ' its value.
                Me.PkVal = DsPos.Tables(0).Rows(iRowPos).Item(Me.PkNm).ToString
                MDI.StatusBar.Items("KeyNm").Text = "Pk Nm :" & Me.PkNm
                MDI.StatusBar.Items("PkVal").Text = PkVal
                ' A key of 0 leaves at once, skipping the iPos update and the add-mode handling
                ' below.
                If PkVal = 0 Then Exit Sub

                ' Filters the full rows down to this key, so SetFldVal(0) reads the current
                ' record; if SearchQry did not return this key the view is empty and the controls
                ' are left alone.
                Me.DwNaviMain.RowFilter = Me.PkNm & " = " & PkVal & ""
                If DwNaviMain.Count > 0 Then
                    ' Toolbar buttons are updated from the move type, the last row index and the
                    ' new index.
                    Call ModMain.objDataMani.ToolButtonEnableDisable(BType, DsPos.Tables(0).Rows.Count - 1, iRowPos, Obj)
                    ' Clearing must come before filling: it also empties the grid, which
                    ' RefreshGridData then refills with one row for each row of the filtered view.
                    Call Me.ClearControll(Frm)
                    Call Me.SetFldVal(0)

                    If Me.m_GridName Is Nothing = False And Me.SubTblNm <> "" Then
                        Call Me.RefreshGridData()
                    End If
                End If
                ' The filter is removed so later reads of DwNaviMain, and Make_Audit_String's own
                ' filter, start from all rows.
                Me.DwNaviMain.RowFilter = ""
            Else
                iRowPos = iRowPos
            End If

            iPos = iRowPos
            If iAddCommand = True Then
                ' Runs only after the clamped last row has been shown and saved, so the add click
                ' starts from a consistent position.
                ModMain.ToolClickHandel("TLAdd", 0)
            End If

            iAddCommand = False
        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the grid from the rows of DwNaviMain as currently filtered, one grid row for each view
    ''' row, putting each type 2 column's value into the cell with the same name.
    ''' </summary>
    Private Sub RefreshGridData()
        Try
            Dim grd As DataGridView
            grd = Me.GridName
            ' Commits any cell still being edited so that adding rows does not conflict with an
            ' open editor.
            grd.EndEdit()
            Dim strFieldType, strFldName As String
            Dim bData As Boolean = False

            ' All rows are added first, so the fill loop below can address cells by row index
            ' without adding rows as it goes.
            For i As Integer = 0 To DwNaviMain.Count - 1
                grd.Rows.Add()
            Next

            For iRowVal As Integer = 0 To DwNaviMain.Count - 1
                For j As Integer = 1 To ObjMain.Count
                    If Me.Item(j).pFormFieldType = 2 Then
                        strFieldType = ""
                        strFldName = ""
                        strFieldType = Me.Item(j).pColType
                        strFldName = Me.Item(j).pFldName & ""
                        If strFldName <> "" Then
                            If strFieldType = 1 Then
                                ' Text and combo columns get the value as a string; a DBNull
                                ' becomes "" through ToString.
                                grd.Item(strFldName, iRowVal).Value = (DwNaviMain.Item(iRowVal).Item(strFldName).ToString & "")
                            ElseIf strFieldType = 2 Then
                                grd.Item(strFldName, iRowVal).Value = (CStr((DwNaviMain.Item(iRowVal).Item(strFldName).ToString())))
                            ElseIf strFieldType = 3 Then
                                ' Null or empty values become False; anything else must convert
                                ' with CBool, such as True, False or a number.
                                If String.IsNullOrEmpty(DwNaviMain.Item(iRowVal).Item(strFldName).ToString) Then
                                    bData = False
                                Else
                                    bData = CBool(DwNaviMain.Item(iRowVal).Item(strFldName).ToString)
                                End If
                                grd.Item(strFldName, iRowVal).Value = (bData)
                            End If
                        End If
                    End If
                Next
            Next

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    ''' <summary>
    ''' Copies row i of DwNaviMain into each type 1 control; GetRecordPos filters the view to one
    ''' key first and passes 0. For every control type except TextBox an empty stored value leaves
    ''' the control as ClearControll set it.
    ''' </summary>
    Private Sub SetFldVal(ByVal i As Integer)
        ''''''''''''''''''''''''  Value Chage From DB  to Control '''''''''

        Try
            Dim objCtrl As New Object
            For j As Integer = 1 To ObjMain.Count
                If Me.Item(j).pFormFieldType = 1 Then
                    objCtrl = (Me.Item(j).pControlNm)
                    If objCtrl Is Nothing Then
                        Continue For
                    Else
                        If TypeOf (objCtrl) Is TextBox Then
                            Dim ctrl As TextBox
                            ctrl = DirectCast(objCtrl, TextBox)
                            ' DBNull gives an empty text box; any other value is shown through
                            ' ToString.
                            ctrl.Text = CStr((IIf(IsDBNull(DwNaviMain.Item(i).Item(Me.Item(j).pFldName)), "", DwNaviMain.Item(i).Item(Me.Item(j).pFldName).ToString())))
                            ctrl = Nothing

                        ElseIf TypeOf (objCtrl) Is ComboBox Then
                            Dim ctrl As ComboBox
                            ctrl = DirectCast(objCtrl, ComboBox)
                            ' DBNull.ToString is "", so null columns are skipped and the combo
                            ' keeps the selection ClearControll gave it.
                            If DwNaviMain.Item(i).Item(Me.Item(j).pFldName).ToString <> "" Then
                                If Me.Item(j).pComboValueType = 0 Then
                                    ctrl.SelectedValue = (DwNaviMain.Item(i).Item(Me.Item(j).pFldName))
                                ElseIf Me.Item(j).pComboValueType = 1 Then
                                    ' Value type 1 stores the list position, so the column value
                                    ' is used directly as SelectedIndex.
                                    ctrl.SelectedIndex = DwNaviMain.Item(i).Item(Me.Item(j).pFldName)
                                ElseIf Me.Item(j).pComboValueType = 2 Then
                                    ctrl.Text = DwNaviMain.Item(i).Item(Me.Item(j).pFldName).ToString
                                End If
                            End If
                            ctrl = Nothing

                        ElseIf TypeOf (objCtrl) Is DateTimePicker Then
                            Dim ctrl As DateTimePicker
                            ctrl = DirectCast(objCtrl, DateTimePicker)
                            If DwNaviMain.Item(i).Item(Me.Item(j).pFldName).ToString <> "" Then
                                ' The date is formatted with DateFormatShow and the text is then
                                ' converted back to a Date when assigned to Value.
                                ctrl.Value = (Format(CDate(DwNaviMain.Item(i).Item(Me.Item(j).pFldName).ToString), ModVariable.DateFormatShow))
                            End If
                            ctrl = Nothing

                        ElseIf TypeOf (objCtrl) Is CheckBox Then
                            Dim ctrl As CheckBox
                            ctrl = DirectCast(objCtrl, CheckBox)
                            If DwNaviMain.Item(i).Item(Me.Item(j).pFldName).ToString <> "" Then
                                ' Only a value that equals True checks the box; False leaves it
                                ' unchecked.
                                ctrl.Checked = (IIf(IsDBNull(DwNaviMain.Item(i).Item(Me.Item(j).pFldName)), False, IIf(DwNaviMain.Item(i).Item(Me.Item(j).pFldName) = True, True, False)))
                            End If

                            ctrl = Nothing
                        ElseIf TypeOf (objCtrl) Is ListBox Then
                            Dim ctrl As ListBox
                            ctrl = DirectCast(objCtrl, ListBox)
                            If DwNaviMain.Item(i).Item(Me.Item(j).pFldName).ToString <> "" Then
                                ctrl.SelectedItem = DwNaviMain.Item(i).Item(Me.Item(j).pFldName).ToString
                            End If
                            ctrl = Nothing

                        ElseIf TypeOf (objCtrl) Is RadioButton Then
                            Dim ctrl As RadioButton
                            ctrl = DirectCast(objCtrl, RadioButton)
                            If DwNaviMain.Item(i).Item(Me.Item(j).pFldName).ToString <> "" Then
                                ' The stored text, True or False, is converted to Boolean on
                                ' assignment.
                                ctrl.Checked = DwNaviMain.Item(i).Item(Me.Item(j).pFldName).ToString
                            End If
                            ctrl = Nothing

                        ElseIf TypeOf (objCtrl) Is NumericUpDown Then
                            Dim ctrl As NumericUpDown
                            ctrl = DirectCast(objCtrl, NumericUpDown)
                            If DwNaviMain.Item(i).Item(Me.Item(j).pFldName).ToString <> "" Then
                                ' The text is converted to Decimal on assignment and must lie
                                ' between the control's Minimum and Maximum.
                                ctrl.Value = DwNaviMain.Item(i).Item(Me.Item(j).pFldName).ToString
                            End If
                            ctrl = Nothing

                        ElseIf TypeOf (objCtrl) Is MaskedTextBox Then
                            Dim ctrl As MaskedTextBox
                            ctrl = DirectCast(objCtrl, MaskedTextBox)
                            If DwNaviMain.Item(i).Item(Me.Item(j).pFldName).ToString <> "" Then
                                ctrl.Text = DwNaviMain.Item(i).Item(Me.Item(j).pFldName).ToString
                            End If
                            ctrl = Nothing

                        End If
                    End If
                End If
            Next
            objCtrl = Nothing

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the current record. It runs the type 3 reference checks, writes an audit header and
    ''' up to two detail rows holding the form and grid values, executes that audit batch, then
    ''' deletes the main row and any child rows for the same company and reloads the navigator. The
    ''' audit batch runs before the delete as a separate statement, so it is written even when the
    ''' delete then fails.
    ''' </summary>
    Public Sub DeleteRecord(ByVal Frm As Form)

        Try
            Dim SQLStr As String = ""
            ' Without a key, key column or table name nothing is checked, audited or deleted.
            If Me.PkVal = 0 Or Me.PkNm = "" Or Me.MainTblNm = "" Then Exit Sub
            Dim strDelTbl As String, strFld As String
            Dim StrFld1 As String = ""
            Dim StrFldVal1 As String = ""
            Dim StrFldValForAudit As String = ""
            Dim AuditFldVal As String = ""
            Dim AuditCode As Long = 0
            Dim strQry As String = String.Empty
            ' Form name for the audit header, looked up from the current ModMain.FormKey.
            Dim str As String = ModFunction.Get_Audit_Form_Name(ModMain.FormKey)
            Dim AuditLoopCount As Integer = 1
            Dim objCtrl As New Object

            For i As Integer = 1 To ObjMain.Count
                If Me.Item(i).pFormFieldType = 3 Then
                    strDelTbl = ""
                    strFld = ""
                    If Me.Item(i).pDeleteForPkFk = 1 Then
                        strDelTbl = Me.Item(i).pTblName
                        strFld = Me.Item(i).pFldName
                        ' Any row referencing the key blocks the delete; the message is shown and
                        ' nothing is audited or deleted.
                        strQry = "Select " & strFld & " From " & strDelTbl & " where  " & strFld & " = " & PkVal & ""
                        If clsConnection.RecordExist(strQry, Me.FormConectionType, True) >= 1 Then
                            MsgBox(" You Cant Delete This Record, It Begin Used This Key : " & PkVal & "", MsgBoxStyle.Information)
                            Exit Sub
                        End If
                    ElseIf Me.Item(i).pDeleteForPkFk = 2 Then
                        strDelTbl = Me.Item(i).pTblName
                        strFld = Me.Item(i).pFldName
                        strQry = "Select " & strFld & " From " & strDelTbl & " where  " & strFld & " = " & FkVal & ""
                        If clsConnection.RecordExist(strQry, Me.FormConectionType, True) >= 1 Then
                            MsgBox(" You Cant Delete This Record, It Begin Used This Key : " & FkVal & "", MsgBoxStyle.Information)
                            Exit Sub
                        End If
                    End If
                End If
            Next

            StrFld1 = "Audit_Type, Form_Name, Audit_Date, Audit_Time, Key_Code, Audit_Code, CoCode , YearID , UserId , EntryDate "
            ' One new audit code links the header row to its detail rows.
            AuditCode = clsConnection.GetKey("GetKey", 3, True)
            ' Values for the header: type 'Deleted', the escaped form name, today's date, a
            ' date-time built from unpadded parts (09:05:03 becomes 9:5:3), the key, the quoted
            ' audit code, company, year, user and entry date.
            StrFldVal1 = " 'Deleted', '" & EscapeSqlText(str) & "', " & ModVariable.DFStart & Format(Now, ModVariable.DateFormatStore) & ModVariable.DFEnd & ", " & ModVariable.DFTStart & Format(Now.Date, ModVariable.DateFormatStore) & " " & Now.TimeOfDay.Hours & ":" & Now.TimeOfDay.Minutes & ":" & Now.TimeOfDay.Seconds & ModVariable.DFTEnd & ", " & PkVal & ", '" & AuditCode & "' , " & UsrRegister.ModVariable.CoCode & " , " & UsrRegister.ModVariable.YearID & " , " & UsrRegister.ModVariable.UserID & " , " & ModVariable.DFStart & Format(Now, ModVariable.DateFormatStore) & ModVariable.DFEnd & ""
            strQry = " Insert Into tblAudit_Main( " & StrFld1 & " ) VALUES ( " & StrFldVal1 & ")  ;  "

            StrFld1 = ""
            StrFldVal1 = ""

            For k As Integer = 1 To ObjMain.Count
                If Me.Item(k).pFormFieldType = 1 Then
                    ' Builds Field :--value pairs joined by " :, " and a line break, so fields
                    ' Name=Tom and Qty=3 give "Name :--Tom :, " then a new line and "Qty :--3".
                    StrFldValForAudit = StrFldValForAudit & IIf(StrFldValForAudit = "", "", " :, " & vbCrLf) & Me.Item(k).pFldName & " :--" & GetFldVal_For_Audit(k)
                End If
            Next
            If StrFldValForAudit <> "" Then
                ' A single detail row with Sr_No 1 and empty field, old and new values carries the
                ' whole text in Deleted_Data_String.
                StrFldVal1 = " 1, " & AuditCode & ", '', '', '', '" & EscapeSqlText(StrFldValForAudit) & "' "
                strQry = strQry & "Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & StrFldVal1 & ")  ;  "
            End If

            If Me.m_GridName Is Nothing = False Then
                StrFldValForAudit = ""
                Dim grid As DataGridView
                grid = DirectCast(Me.GridName, DataGridView)
                grid.EndEdit()
                Dim sVal As String = ""
                ' Stops one row short of RowCount, the same bound MakeInsertStringForGrid uses, so
                ' the last grid row is never recorded.
                For iRow As Short = 0 To grid.RowCount - 2
                    For col As Short = 1 To ObjMain.Count
                        If Me.Item(col).pFormFieldType = 2 Then
                            StrFldValForAudit = ""
                            StrFldValForAudit = Me.Item(col).pFldName
                            ' Values from all rows go into one string, with " ---- " closing each
                            ' row, and become a second detail row that also has Sr_No 1.
                            sVal = sVal & IIf(sVal = "", "", " :, " & vbCrLf) & StrFldValForAudit & " :--" & grid.Item(StrFldValForAudit, iRow).Value
                        End If
                    Next
                    sVal += " ---- "
                Next
                If sVal <> "" Then
                    StrFldVal1 = " 1, " & AuditCode & ", '', '', '', '" & EscapeSqlText(sVal) & "' "
                    strQry = strQry & "Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String) VALUES (" & StrFldVal1 & ")  ;  "
                End If
            End If

            If strQry <> "" Then
                ' Database types 0 and 2 use ExicuteNoneQuery and type 1 uses
                ' ExicuteNoneQuery_Access; with any other type the audit is not run, and its
                ' result is not checked in any case.
                If clsComp.pDataBase_Type = 0 Then
                    clsConnection.ExicuteNoneQuery(strQry, 3, True)
                ElseIf clsComp.pDataBase_Type = 2 Then
                    clsConnection.ExicuteNoneQuery(strQry, 3, True)
                ElseIf clsComp.pDataBase_Type = 1 Then
                    clsConnection.ExicuteNoneQuery_Access(strQry, 3, True)
                End If
            End If

            strQry = ""
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''End Audit code
            strQry = " Delete From " & Me.MainTblNm & " where " & Me.PkNm & " = " & Me.PkVal & " AND CoCode = " & UsrRegister.ModVariable.CoCode & ""
            ' Child rows are removed only when both the link column and the child table are set;
            ' they are matched on the parent key and the company.
            If Me.FkNm <> "" And Me.SubTblNm <> "" Then SQLStr = " Delete From " & Me.SubTblNm & " where " & Me.FkNm & " = " & Me.PkVal & " AND CoCode = " & UsrRegister.ModVariable.CoCode & ""
            ' Both deletes are joined into one batch with " ; " separators and run by a single
            ' call.
            If SQLStr <> "" Then strQry = strQry & "  ;  " & SQLStr & "  ;  "

            If strQry = "" Then Exit Sub
            If clsComp.pDataBase_Type = 0 Then
                If clsConnection.ExicuteNoneQuery(strQry, 3, True) = False Then
                    MsgBox(" Data Not Deleted")
                    Exit Sub
                End If
            ElseIf clsComp.pDataBase_Type = 2 Then
                If clsConnection.ExicuteNoneQuery(strQry, 3, True) = False Then
                    MsgBox(" Data Not Deleted")
                    Exit Sub
                End If
            ElseIf clsComp.pDataBase_Type = 1 Then
                If clsConnection.ExicuteNoneQuery_Access(strQry, 3, True) = False Then
                    MsgBox(" Data Not Deleted")
                    Exit Sub
                End If
            End If
            ' Reloads the key and row sets so the deleted key is gone; iPos is left unchanged, and
            ' moving to a valid row is left to the caller, for example with TLDelete.
            Call Me.FillNaviGator()

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form before a record is shown or entered. Only TextBox, ComboBox, DateTimePicker,
    ''' CheckBox and ListBox controls are reset, and other control types keep their values; the grid
    ''' is emptied, and the control with TabIndex 1 gets focus.
    ''' </summary>
    Public Sub ClearControll(ByVal Frm As Form)
        Dim i As Integer
        Dim ObjData As New Object
        Try
            For i = 1 To ObjMain.Count
                If Me.Item(i).pFormFieldType = 1 Then
                    ObjData = Me.Item(i).pControlNm
                    If ObjData Is Nothing Then
                        Continue For
                    Else
                        If TypeOf (ObjData) Is TextBox Then
                            Dim ctrl As TextBox
                            ctrl = DirectCast(ObjData, TextBox)
                            ctrl.Clear()
                            ctrl = Nothing
                        ElseIf TypeOf (ObjData) Is ComboBox Then
                            Dim ctrl As ComboBox
                            ctrl = DirectCast(ObjData, ComboBox)
                            If ctrl.Items.Count <> 0 Then
                                ' A combo with items goes to the first item, and an empty one gets
                                ' empty text, so SetFldVal can leave it that way for null values.
                                ctrl.SelectedIndex = 0
                            Else
                                ctrl.Text = ""
                            End If
                            ctrl = Nothing
                        ElseIf TypeOf (ObjData) Is DateTimePicker Then
                            Dim ctrl As DateTimePicker
                            ctrl = DirectCast(ObjData, DateTimePicker)
                            ' Dates reset to today without a time part.
                            ctrl.Value = Now.Date
                            ctrl = Nothing
                        ElseIf TypeOf (ObjData) Is CheckBox Then
                            Dim ctrl As CheckBox
                            ctrl = DirectCast(ObjData, CheckBox)
                            ctrl.CheckState = CheckState.Unchecked
                            ctrl = Nothing
                        ElseIf TypeOf (ObjData) Is ListBox Then
                            Dim ctrl As ListBox
                            ctrl = DirectCast(ObjData, ListBox)
                            If ctrl.Items.Count > 0 Then ctrl.SelectedIndex = 0
                            ctrl = Nothing
                        End If
                    End If

                End If
            Next

            '''''''''''''''''''''''' for gride View '''''''''''''''
            If Me.m_GridName Is Nothing = False Then
                ' Late-bound call on the Object field; GetRecordPos relies on this clear before
                ' RefreshGridData adds rows.
                Me.GridName.Rows.clear()
            End If

            For i = 1 To ObjMain.Count
                If Me.Item(i).pFormFieldType = 1 Then
                    ObjData = Me.Item(i).pControlNm
                    If ObjData Is Nothing Then
                        Continue For
                    Else
                        ' Late-bound access to TabIndex; each matching control is selected in
                        ' turn, so the last registered control with TabIndex 1 keeps focus, and a
                        ' control without TabIndex raises an error into the catch.
                        If ObjData.tabindex = 1 Then
                            ObjData.Select()
                        End If
                    End If
                End If
            Next
            ObjData = Nothing

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    ''' <summary>
    ''' Queries the SQL Server catalog views to find whether MainTblNm has a CoCode column and a
    ''' YearID column, and builds the matching filter text; with both present and, for example,
    ''' CoCode 5 and YearID 2 the text is " CoCode =  '5' And YearID =  '2'".
    ''' </summary>
    Private Sub GetMainWhr()
        Try
            Dim strWhr As String = ""
            sQry = " select Count(B.Name) as cnt  from   sys.objects A left join  sys.columns B on A.object_Id = b.object_Id   where A.type = 'u' and A.name = '" & Me.MainTblNm & "' and B.name = 'CoCode' "
            ' A positive count means the column exists on that user table (type 'u'); the CoCode
            ' test starts the filter text.
            If clsConnection.RecordExist(sQry, Me.FormConectionType, True) > 0 Then strWhr = " CoCode =  '" & UsrRegister.ModVariable.CoCode & "'"
            sQry = " select Count(B.Name) as cnt  from   sys.objects A left join  sys.columns B on A.object_Id = b.object_Id   where A.type = 'u' and A.name = '" & Me.MainTblNm & "' and B.name = 'YearID' "
            ' YearID joins the filter with And when CoCode was found, and starts it on its own
            ' otherwise.
            If clsConnection.RecordExist(sQry, Me.FormConectionType, True) > 0 Then
                If strWhr = "" Then
                    strWhr = " YearID =  '" & UsrRegister.ModVariable.YearID & "'"
                Else
                    strWhr = strWhr & " And YearID =  '" & UsrRegister.ModVariable.YearID & "'"
                End If
            End If
            If strWhr <> "" Then

            End If
        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    ''' <summary>
    ''' Same catalog check as GetMainWhr, run against SubTblNm.
    ''' </summary>
    Private Sub GetSubWhr()
        Try
            Dim strWhr As String = ""
            sQry = ""
            sQry = " select Count(B.Name) as cnt  from   sys.objects A left join  sys.columns B on A.object_Id = b.object_Id   where A.type = 'u' and A.name = '" & Me.SubTblNm & "' and B.name = 'CoCode' "
            If clsConnection.RecordExist(sQry, Me.FormConectionType, True) > 0 Then strWhr = " CoCode =  '" & UsrRegister.ModVariable.CoCode & "'"
            sQry = " select Count(B.Name) as cnt  from   sys.objects A left join  sys.columns B on A.object_Id = b.object_Id   where A.type = 'u' and A.name = '" & Me.SubTblNm & "' and B.name = 'YearID' "
            If clsConnection.RecordExist(sQry, Me.FormConectionType, True) > 0 Then
                If strWhr = "" Then
                    strWhr = " YearID =  '" & UsrRegister.ModVariable.YearID & "'"
                Else
                    strWhr = strWhr & " And YearID =  '" & UsrRegister.ModVariable.YearID & "'"
                End If
            End If

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    ''' <summary>
    ''' Loads navigation data in two steps. It builds a key-only query on MainTblNm that reuses
    ''' SearchQry's WHERE clause, orders it by key into DsPos, then runs SearchQry itself into
    ''' DsNaviMain and wraps it in DwNaviMain. Both results must contain PkNm, because GetRecordPos
    ''' reads keys from the first and filters the second by them.
    ''' </summary>
    Public Sub FillNaviGator()
        Try
            Dim strTemp As String = ""
            ' The first "Where", matched without regard to case, marks where the clause starts;
            ' its text is applied to MainTblNm, so it must use column names valid on that table.
            If InStr(1, Me.SearchQry, "Where", CompareMethod.Text) <> 0 Then
                ' Takes everything from "Where" to the end and then cuts off any "Order By".
                ' Example: "Select * From tblItem Where Active = 1 Order By Name" gives "Where
                ' Active = 1 ", and the key query becomes " Select ItemId From tblItem Where
                ' Active = 1  Order By ItemId".
                strTemp = Mid(Me.SearchQry, InStr(1, Me.SearchQry, "Where", CompareMethod.Text), Len(Me.SearchQry) - (InStr(1, Me.SearchQry, "Where", CompareMethod.Text)) + 1)
                If InStr(1, strTemp, "Order By", CompareMethod.Text) <> 0 Then strTemp = Mid(strTemp, 1, InStr(1, strTemp, "Order By", CompareMethod.Text) - 1)
            End If
            sQry = ""
            If strTemp <> "" Then
                ' Ordering by key makes a row index in DsPos a stable position for First, Next,
                ' Previous and Last.
                sQry = " Select " & Me.PkNm & " From " & Me.MainTblNm & " " & strTemp & " Order By " & Me.PkNm & ""
            Else
                sQry = " Select " & Me.PkNm & " From " & Me.MainTblNm & " Order By " & Me.PkNm & ""
            End If
            ' Old tables are removed so an earlier result is not kept in the set when it is filled
            ' again.
            DsPos.Tables.Clear()
            DsPos = clsConnection.FillDataTable(sQry, "Tbl", DsPos, Me.FormConectionType, True)

            If DsPos.Tables(0).Rows.Count = 0 Then
                ' With no records every toolbar button is turned off through the "TLFalse" state.
                Call ModMain.objDataMani.ToolButtonEnableDisable("TLFalse", 0, 0, Nothing)
            End If

            ' GetRecordPos reads DsPos back from pDsPos, so this assignment is what makes the new
            ' key list navigable.
            Me.pDsPos = DsPos
            Me.DsNaviMain.Tables.Clear()
            Me.DsNaviMain = clsConnection.FillDataTable(Me.SearchQry, "Tbl", Me.DsNaviMain, Me.FormConectionType, True)
            ' The view is created over the new table after each fill, so GetRecordPos never
            ' filters a table left over from an earlier search.
            Me.DwNaviMain = New DataView(Me.DsNaviMain.Tables(0))
            Me.pDsNaviMain = Me.DwNaviMain
        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one DataGridView column for each type 2 entry through ModMain.objDataMani, passing the
    ''' entry index and the whole collection; it is called from the GridName setter, and entries
    ''' whose ColType is not 1, 2 or 3 add no column.
    ''' </summary>
    Public Sub CreateGrid(ByVal obj As Object)
        Try
            Dim grdView As DataGridView
            grdView = DirectCast(Me.GridName, DataGridView)
            For i As Integer = 1 To ObjMain.Count
                If Me.Item(i).pFormFieldType = 2 Then
                    If Me.Item(i).pColType = 1 Then
                        ModMain.objDataMani.AddTextCol(i, ObjMain, grdView)
                    ElseIf Me.Item(i).pColType = 2 Then
                        ModMain.objDataMani.AddComboCol(i, ObjMain, grdView)
                    ElseIf Me.Item(i).pColType = 3 Then
                        ModMain.objDataMani.AddCheckBox(i, ObjMain, grdView)
                    End If
                End If
            Next
        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when MainTblNm already has a row where the field equals the value; a non-zero
    ''' iPkVal leaves out the record with that key, so a record being edited does not match itself.
    ''' The value is put into the SQL as given, so callers pass it already quoted, as both
    ''' Make*String methods do. Errors return False.
    ''' </summary>
    Public Function CheckDuplicate(ByVal sFldNameStor As String, ByVal sFldValStor As String, Optional ByVal iPkVal As Long = 0, Optional ByVal iPkNm As String = "") As Boolean
        CheckDuplicate = False
        Try
            sQry = ""
            If iPkVal = 0 Then
                sQry = " Select Count (*) as Cnt From " & MainTblNm & " where  " & sFldNameStor & " =   " & sFldValStor & " "
            Else
                sQry = " Select Count (*) as Cnt From " & MainTblNm & " where  " & sFldNameStor & " = " & sFldValStor & " And " & iPkNm & " <> " & iPkVal
            End If

            If clsConnection.RecordExist(sQry, Me.FormConectionType, True) > 0 Then
                CheckDuplicate = True
            End If

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Function

    ''' <summary>
    ''' Builds, but does not run, the audit SQL for an edit. For each type 1 field marked for update
    ''' it compares the new value, normalized as in MakeUpdateString, with the stored value of the
    ''' current record. The first difference adds an 'Edited' header and each difference adds a
    ''' detail row; "" means nothing changed.
    ''' </summary>
    Public Function Make_Audit_String() As String
        Make_Audit_String = ""
        Try
            Dim StrFld1 As String = ""
            Dim StrFldVal1 As String = ""
            Dim StrFldName As String = ""
            Dim StrFldVal As String = ""
            Dim AuditCode As Long = 0
            Dim AuditStr As String = String.Empty
            Dim AuditFldVal As String = String.Empty
            Dim Str As String = ModFunction.Get_Audit_Form_Name(ModMain.FormKey)
            Dim AuditLoopCount As Integer = 1
            Dim objCtrl As New Object
            Dim IntVal As Long
            Dim PkValueName As String = ""
            For i As Integer = 1 To ObjMain.Count
                If Me.Item(i).pFormFieldType = 1 Then
                    If Me.Item(i).pUpdatFld = True Then
                        StrFldName = ""
                        StrFldVal = ""
                        StrFldName = Me.Item(i).pFldName
                        StrFldVal = GetFldVal(i)
                        ' The first registered entry's value names the record in the audit header
                        ' as "<form>, For : <value>".
                        If i = 1 Then PkValueName = StrFldVal

                        ' GetFldVal returns "" rather than Nothing on its own paths, so this
                        ' shortcut only applies if Nothing reaches it.
                        If StrFldVal Is Nothing Then StrFldVal = "0" : GoTo EndVal
                        If Me.Item(i).pDataType = SqlDbType.VarChar Then
                            StrFldVal = StrFldVal.Trim
                        ElseIf Me.Item(i).pDataType = SqlDbType.Decimal Then
                            If IsNumeric(StrFldVal) Then
                                StrFldVal = StrFldVal
                            Else
                                ' Non-numeric text is reduced with Val: "12abc" becomes 12 and ""
                                ' becomes 0, so an empty decimal field compares as "0".
                                StrFldVal = Val(StrFldVal)
                            End If
                        ElseIf Me.Item(i).pDataType = SqlDbType.Int Then
                            If IsNumeric(StrFldVal) Then
                                StrFldVal = StrFldVal
                            Else
                                StrFldVal = Val(StrFldVal)
                            End If
                        ElseIf Me.Item(i).pDataType = SqlDbType.DateTime Then
                            StrFldVal = StrFldVal.Trim
                        End If
EndVal:
                        ' The filter also names CoCode, so SearchQry's result must include a
                        ' CoCode column or this line raises an error into the catch.
                        Me.DwNaviMain.RowFilter = Me.PkNm & " = " & Me.PkVal & " And CoCode = " & UsrRegister.ModVariable.CoCode & " "

                        If Me.DwNaviMain.Count > 0 Then
                            AuditFldVal = Me.DwNaviMain(0).Item(StrFldName).ToString.Trim
                            ' Stored Booleans are changed to 1 or 0 so they match the CheckState
                            ' numbers GetFldVal returns: a stored True with a checked box gives
                            ' "1" against "1", and no row is written.
                            AuditFldVal = IIf(AuditFldVal = "True", 1, AuditFldVal)
                            AuditFldVal = IIf(AuditFldVal = "False", 0, AuditFldVal)
                            ' Stored dates are reformatted with DateFormatStore so they compare as
                            ' text with the DateTimePicker value from GetFldVal.
                            If Me.Item(i).pDataType = SqlDbType.DateTime AndAlso IsDate(AuditFldVal) Then AuditFldVal = Format(CDate(AuditFldVal), ModVariable.DateFormatStore)

                            If AuditFldVal <> Trim(StrFldVal) Then
                                ' AuditCode stays 0 until the first change, so one key and one
                                ' header are created per call, and only when something changed.
                                If AuditCode = 0 Then
                                    StrFld1 = "Audit_Type, Form_Name, Audit_Date, Audit_Time, Key_Code, Audit_Code, CoCode , YearID , UserId , EntryDate "
                                    AuditCode = clsConnection.GetKey("GetKey", 3, True)
                                    ' Header values in the same order as DeleteRecord's, with
                                    ' 'Edited' as the type and the time built from unpadded hours,
                                    ' minutes and seconds.
                                    StrFldVal1 = " 'Edited', '" & EscapeSqlText(Str) & ", For : " & EscapeSqlText(PkValueName) & "', " & ModVariable.DFStart & Format(Now, ModVariable.DateFormatStore) & ModVariable.DFEnd & ", " & ModVariable.DFTStart & Format(Now, ModVariable.DateFormatStore) & " " & Now.TimeOfDay.Hours & ":" & Now.TimeOfDay.Minutes & ":" & Now.TimeOfDay.Seconds & ModVariable.DFTEnd & ", " & PkVal & ", " & AuditCode & " , " & UsrRegister.ModVariable.CoCode & " , " & UsrRegister.ModVariable.YearID & " , " & UsrRegister.ModVariable.UserID & " , " & ModVariable.DFStart & Format(Now, ModVariable.DateFormatStore) & ModVariable.DFEnd & " "
                                    AuditStr = " Insert Into tblAudit_Main( " & StrFld1 & " ) VALUES ( " & StrFldVal1 & " )  ;  "
                                    StrFld1 = ""
                                    StrFldVal1 = ""
                                End If

                                '''''''''''''''''''''''''''''''''' Status Check '''''''
                                objCtrl = Me.Item(i).pControlNm

                                If TypeOf (objCtrl) Is ComboBox Then
                                    Dim cntType As ComboBox
                                    cntType = DirectCast(objCtrl, ComboBox)
                                    If Me.Item(i).pComboValueType = 0 Then
                                        ' The combo is briefly set to the stored value to read its
                                        ' display text as the old value, then set back to the
                                        ' current key; the audit keeps display texts, and changing
                                        ' the selection can fire the control's change events.
                                        IntVal = StrFldVal
                                        StrFldVal = cntType.Text
                                        cntType.SelectedValue = Me.DwNaviMain(0).Item(Me.Item(i).pFldName)
                                        AuditFldVal = cntType.Text
                                        cntType.SelectedValue = IntVal
                                    ElseIf Me.Item(i).pComboValueType = 1 Then
                                        ' Value type 1 does the same with SelectedIndex; the new
                                        ' value must be numeric, because it is held in a Long
                                        ' between the two assignments.
                                        IntVal = StrFldVal
                                        StrFldVal = cntType.Text
                                        cntType.SelectedIndex = Me.DwNaviMain(0).Item(Me.Item(i).pFldName)
                                        AuditFldVal = cntType.Text
                                        cntType.SelectedIndex = IntVal
                                    ElseIf Me.Item(i).pComboValueType = 2 Then
                                        AuditFldVal = Me.DwNaviMain(0).Item(StrFldName).ToString.Trim
                                        StrFldVal = StrFldVal
                                    End If
                                    cntType = Nothing

                                ElseIf TypeOf (objCtrl) Is CheckBox Then
                                    Dim cntType As CheckBox
                                    cntType = DirectCast(objCtrl, CheckBox)
                                    ' Check boxes are compared again by CheckState; when they
                                    ' differ, the old value is the raw stored text and the new
                                    ' value is True or False.
                                    If String.IsNullOrEmpty(DwNaviMain.Item(0).Item(Me.Item(i).pFldName).ToString) = False Then
                                        Dim blnVal As Boolean = CBool(IIf(IsDBNull(DwNaviMain.Item(0).Item(StrFldName)), False, IIf(DwNaviMain.Item(0).Item(StrFldName) = True, True, False)))
                                        If cntType.CheckState <> IIf(blnVal = True, 1, 0) Then
                                            AuditFldVal = Me.DwNaviMain(0).Item(StrFldName).ToString.Trim
                                            StrFldVal = IIf(cntType.CheckState <> 0, True, False)
                                        End If
                                    End If
                                    cntType = Nothing
                                End If

                                objCtrl = Nothing

                                ' An empty new value is written as the SQL literal ''.
                                If StrFldVal = "" Then
                                    StrFldVal = "''"
                                Else
                                    If Me.Item(i).pReplaceStr = True Then StrFldVal = ReplaceQuata(StrFldVal)
                                    ' The optional ReplaceQuata step must come before escaping,
                                    ' because it can bring single quotes back that EscapeSqlText
                                    ' then doubles.
                                    StrFldVal = "'" & EscapeSqlText(StrFldVal) & "'"
                                End If
                                ' Detail values: running Sr_No, audit code, field name with a
                                ' trailing space inside its quotes, escaped old value, new value
                                ' literal, and an empty Deleted_Data_String.
                                StrFldVal1 = " " & AuditLoopCount & ", " & AuditCode & ", '" & EscapeSqlText(Me.Item(i).pFldName) & " ', '" & EscapeSqlText(AuditFldVal) & "', " & StrFldVal & " ,''"
                                AuditStr = AuditStr & " Insert Into tblAudit_Detail(Sr_No, Audit_Code, Field_Name, Old_Value, New_Value, Deleted_Data_String ) VALUES ( " & StrFldVal1 & " )  ;  "
                                ' Sr_No counts only the changed fields, starting at 1 for each
                                ' call.
                                AuditLoopCount = AuditLoopCount + 1
                                StrFld1 = ""
                                StrFldVal1 = ""
                            End If
                        End If
                        ' Reset for each field so the next comparison starts from the full view.
                        Me.DwNaviMain.RowFilter = ""
                    End If
                End If
            Next
            Make_Audit_String = AuditStr
        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Function

    ''' <summary>
    ''' Builds the UPDATE for the current record from the type 1 fields marked for update, checking
    ''' duplicates and empties on the way. When a grid and a child table are set it adds the
    ''' delete-and-reinsert batch from MakeInsertStringForGrid; a failed check shows a message and
    ''' returns "".
    ''' </summary>
    Public Function MakeUpdateString() As String
        Dim StrFld As String = ""
        Dim StrFldVal As String = ""
        Dim StrUpdStr As String = ""
        Dim StrFldName As String = ""
        Dim StrFldVal1 As String = ""
        Dim StrDupQry As String = ""
        MakeUpdateString = ""
        Try
            For i As Integer = 1 To ObjMain.Count
                If Me.Item(i).pFormFieldType = 1 Then
                    If Me.Item(i).pUpdatFld = True Then
                        StrFldName = ""
                        StrFldVal = ""
                        StrFldName = Me.Item(i).pFldName
                        StrFldVal = GetFldVal(i)
                        ' GetFldVal returns "" rather than Nothing on its own paths, so this
                        ' shortcut only applies if Nothing reaches it.
                        If StrFldVal Is Nothing Then StrFldVal = "0" : GoTo EndVal
                        If Me.Item(i).pDataType = SqlDbType.VarChar Then
                            StrFldVal = StrFldVal.Trim
                        ElseIf Me.Item(i).pDataType = SqlDbType.Decimal Then
                            If IsNumeric(StrFldVal) Then
                                StrFldVal = StrFldVal
                            Else
                                ' As in Make_Audit_String, Val turns non-numeric text into a
                                ' number, so "" becomes "0" and "7 kg" becomes "7".
                                StrFldVal = Val(StrFldVal)
                            End If
                        ElseIf Me.Item(i).pDataType = SqlDbType.Int Then
                            If IsNumeric(StrFldVal) Then
                                StrFldVal = StrFldVal
                            Else
                                StrFldVal = Val(StrFldVal)
                            End If
                        ElseIf Me.Item(i).pDataType = SqlDbType.DateTime Then
                            StrFldVal = StrFldVal.Trim
                        End If
EndVal:
                        ' From here StrFldVal holds a SQL literal, not the raw value: "''" for
                        ' empty, dates wrapped in DFStart and DFEnd without escaping, and other
                        ' types quoted and prefixed with ModVariable.sPrefix_Word.
                        If StrFldVal = "" Then
                            StrFldVal = "''"
                        Else
                            If Me.Item(i).pReplaceStr = True Then StrFldVal = ReplaceQuata(StrFldVal)
                            If Me.Item(i).pDataType = SqlDbType.DateTime Then
                                StrFldVal = " " & ModVariable.DFStart & StrFldVal & ModVariable.DFEnd & " "
                            Else
                                StrFldVal = ModVariable.sPrefix_Word & "'" & EscapeSqlText(StrFldVal) & "'"
                            End If
                        End If

                        If Me.Item(i).pCheckDuplicate = True Then
                            ' Passing PkVal and PkNm leaves this record out of the count, so
                            ' keeping an unchanged unique value does not count as a duplicate.
                            If CheckDuplicate(StrFldName, StrFldVal, Me.PkVal, Me.PkNm) = True Then
                                MsgBox(StrFldName & " Duplicate Value Not Allowed")
                                Return ""
                            End If
                        End If

                        If Me.Item(i).pCheckEmpty = True Then
                            ' The check runs on the literal, so an empty text field is caught as
                            ' "''"; an empty Int field has already become '0' and passes.
                            If StrFldVal = "" Or StrFldVal = "''" Then
                                MsgBox(StrFldName & " Field Not Allowed")
                                Return ""
                            End If
                        End If

                        If StrFld = "" Then
                            ' Pairs are joined as "Name = 'Tom', Qty = '3'".
                            StrFld = StrFldName & " = " & StrFldVal
                        Else
                            StrFld = StrFld & ", " & StrFldName & " = " & StrFldVal
                        End If

                    End If
                End If
            Next

            If StrFld <> "" Then
                ' UpdateDate is added only when at least one field was set, and the UPDATE is
                ' limited to this key and the current company.
                StrFld = StrFld & " , UpdateDate = " & ModVariable.DFStart & Format(Now, ModVariable.DateFormatStore) & ModVariable.DFEnd & " "
                StrUpdStr = " UPDATE " & Me.MainTblNm & " Set " & StrFld & " Where " & Me.PkNm & " = " & Me.PkVal & " AND CoCode = " & UsrRegister.ModVariable.CoCode & ""
            End If

            ' Without a grid only the main UPDATE is returned.
            If Me.m_GridName Is Nothing = True Then
                MakeUpdateString = StrUpdStr
                Exit Function
            End If

            If Me.SubTblNm = "" Then Return StrUpdStr
            ' The child batch deletes and reinserts every saved grid row for this key.
            MakeUpdateString = StrUpdStr + "  ;   " + Me.MakeInsertStringForGrid()
        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Function

    ''' <summary>
    ''' Builds the INSERT for a new record from the type 1 fields marked for saving, then adds key,
    ''' company, year, user and entry date columns. It takes a new key from GetKey and, when a grid
    ''' and a child table are set, adds the child inserts that use that key. A failed check shows a
    ''' message, sets HandelCancelEvent and returns "".
    ''' </summary>
    Public Function MakeInsertString() As String
        Dim StrFld As String = ""
        Dim StrFldVal As String = ""
        Dim StrInsQry As String = ""
        Dim StrFldName As String = ""
        Dim StrFldVal1 As String = ""
        MakeInsertString = ""

        Try
            For i As Integer = 1 To ObjMain.Count
                If Me.Item(i).pFormFieldType = 1 Then
                    If Me.Item(i).pSaveFld = True Then
                        StrFldName = ""
                        StrFldVal = ""
                        StrFldName = Me.Item(i).pFldName
                        StrFldVal = GetFldVal(i)
                        ' GetFldVal returns "" rather than Nothing on its own paths, so this
                        ' shortcut only applies if Nothing reaches it.
                        If StrFldVal Is Nothing Then StrFldVal = "0" : GoTo EndVal
                        If Me.Item(i).pDataType = SqlDbType.VarChar Then
                            StrFldVal = StrFldVal.Trim
                        ElseIf Me.Item(i).pDataType = SqlDbType.Decimal Then
                            If IsNumeric(StrFldVal) Then
                                StrFldVal = StrFldVal
                            Else
                                StrFldVal = Val(StrFldVal)
                            End If
                        ElseIf Me.Item(i).pDataType = SqlDbType.Int Then
                            If IsNumeric(StrFldVal) Then
                                StrFldVal = StrFldVal
                            Else
                                StrFldVal = Val(StrFldVal)
                            End If
                        ElseIf Me.Item(i).pDataType = SqlDbType.DateTime Then
                            StrFldVal = StrFldVal.Trim
                        ElseIf Me.Item(i).pDataType = SqlDbType.Bit Then
                            ' Bit values are read as Boolean text: "True" or "1" (a checked
                            ' CheckState) gives TrueValue, while "False" or "0" gives FalseValue.
                            StrFldVal = IIf(StrFldVal, UsrRegister.ModVariable.TrueValue, UsrRegister.ModVariable.FalseValue)
                        End If
EndVal:
                        If StrFldVal = "" Then
                            StrFldVal = "''"
                        Else
                            If Me.Item(i).pReplaceStr = True Then StrFldVal = ReplaceQuata(StrFldVal)
                            If Me.Item(i).pDataType = SqlDbType.DateTime Then
                                StrFldVal = " " & ModVariable.DFStart & StrFldVal & ModVariable.DFEnd & " "
                            Else
                                StrFldVal = ModVariable.sPrefix_Word & "'" & EscapeSqlText(StrFldVal) & "'"
                            End If
                        End If

                        ' The empty check comes before the duplicate check here, the reverse of
                        ' MakeUpdateString, and it sets HandelCancelEvent so the caller can stop
                        ' the save.
                        If Me.Item(i).pCheckEmpty = True Then
                            If StrFldVal.Trim = "" Or StrFldVal.Trim = "''" Then
                                MsgBox(StrFldName & " Blank Field Not Allowed")
                                MakeInsertString = ""
                                UsrRegister.ModVariable.HandelCancelEvent = True
                                Exit Function
                            End If
                        End If

                        If Me.Item(i).pCheckDuplicate = True Then
                            ' Duplicates are checked only in add mode, which the SearchQry setter
                            ' and a move past the last row turn on.
                            If ModVariable.Command = ModVariable.ArCommand.ArCommandAdd Then
                                If CheckDuplicate(StrFldName, StrFldVal) = True Then
                                    MsgBox(StrFldName & " Duplicate Value Not Allowed")
                                    MakeInsertString = ""
                                    UsrRegister.ModVariable.HandelCancelEvent = True
                                    Exit Function
                                End If
                            End If
                        End If

                        If StrFld = "" Then
                            StrFld = StrFldName
                        Else
                            StrFld = StrFld & ", " & StrFldName
                        End If

                        If StrFldVal1 = "" Then
                            StrFldVal1 = StrFldVal
                        Else
                            StrFldVal1 = StrFldVal1 & ", " & StrFldVal
                        End If
                    End If
                End If
            Next

            If StrFld <> "" Then
                StrFld = StrFld + ", " + Me.PkNm + " , CoCode , YearID , UserId , EntryDate "
                ' The new key is taken only when some field was collected, and PkVal is replaced
                ' at once, before the statement runs, so MakeInsertStringForGrid below and the
                ' status bar both see it.
                PkVal = clsConnection.GetKey("GetKey", 3, True)

                MDI.StatusBar.Items("PkVal").Text = PkVal

                ' The key and the user id go in as quoted literals; company and year go in as bare
                ' numbers.
                StrFldVal1 = StrFldVal1 + ", '" & PkVal & "' , " & UsrRegister.ModVariable.CoCode & " , " & UsrRegister.ModVariable.YearID & " , '" & UsrRegister.ModVariable.UserID & "' , " & ModVariable.DFStart & Format(Now, ModVariable.DateFormatStore) & ModVariable.DFEnd & " "
                StrInsQry = " INSERT INTO " & Me.MainTblNm & " ( " & StrFld & " ) VALUES ( " & StrFldVal1 & " ) "
                StrFld = ""
                StrFldVal1 = ""
            End If

            ' Without a grid only the main INSERT is returned.
            If m_GridName Is Nothing = True Then
                MakeInsertString = StrInsQry
                Exit Function
            End If

            If Me.SubTblNm = "" Then Return StrInsQry
            ' The child batch must be built after PkVal is set above, because each child row
            ' stores that key in FkNm.
            MakeInsertString = StrInsQry + "  ;  " + Me.MakeInsertStringForGrid()

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the child rows for the current PkVal: one DELETE of the existing rows for this key
    ''' and company, then an INSERT for each grid row except the last. Each INSERT gets a new key
    ''' from GetKey in SubTblPkName and PkVal in FkNm. Rows with an empty required column are left
    ''' out. A grid with no rows returns Nothing, so no delete is generated.
    ''' </summary>
    Public Function MakeInsertStringForGrid() As String
        Dim StrFld As String = ""
        Dim StrFldVal As String = ""
        Dim StrFldVal1 As String = ""
        Dim StrFldName As String = ""
        Dim StrInsQry As String = ""
        Dim j As Integer

        Try
            Dim grid As DataGridView
            grid = DirectCast(Me.GridName, DataGridView)
            ' Commits the cell being edited so its value is included.
            grid.EndEdit()
            If grid.RowCount < 1 Then GoTo AA

            Dim strSubQuary As String = ""

            strSubQuary = ""
            strSubQuary = " Delete From " & Me.SubTblNm & " Where " & Me.FkNm & " = " & Me.PkVal & " AND CoCode = " & UsrRegister.ModVariable.CoCode & "  ;  "

            ' Stops one row short of RowCount; a grid with 4 rows writes rows 0 to 2, and a grid
            ' with 1 row writes only the DELETE.
            For iRow As Integer = 0 To grid.RowCount - 2
                j = 0
                For k As Integer = 1 To ObjMain.Count

                    If Me.Item(k).pFormFieldType = 2 Then
                        If Me.Item(k).pSaveFld = True Then

                            StrFldName = ""
                            StrFldVal = ""

                            StrFldName = Me.Item(k).pFldName
                            ' A cell holding Nothing stays Nothing and becomes "0"; other values
                            ' are converted to text.
                            StrFldVal = grid.Item(StrFldName, iRow).Value
                            If StrFldVal Is Nothing Then StrFldVal = "0" : GoTo EndVal
                            If Me.Item(k).pDataType = SqlDbType.VarChar Then
                                StrFldVal = StrFldVal.Trim
                            ElseIf Me.Item(k).pDataType = SqlDbType.Decimal Then
                                If IsNumeric(StrFldVal) Then
                                    StrFldVal = StrFldVal
                                Else
                                    StrFldVal = Val(StrFldVal)
                                End If
                            ElseIf Me.Item(k).pDataType = SqlDbType.Int Then
                                If IsNumeric(StrFldVal) Then
                                    StrFldVal = StrFldVal
                                Else
                                    StrFldVal = Val(StrFldVal)
                                End If
                            ElseIf Me.Item(k).pDataType = SqlDbType.DateTime Then
                                StrFldVal = StrFldVal.Trim
                            ElseIf Me.Item(k).pDataType = SqlDbType.Bit Then
                                ' Grid Bit values go through the same text-to-Boolean step as
                                ' MakeInsertString.
                                StrFldVal = IIf(StrFldVal, UsrRegister.ModVariable.TrueValue, UsrRegister.ModVariable.FalseValue)
                            End If
EndVal:
                            If Me.Item(k).pCheckEmpty = True Then
                                ' For grid columns an empty or "0" value drops the whole row
                                ' instead of stopping the save; the jump to LastVal also throws
                                ' away the columns already collected for that row.
                                If StrFldVal = "0" Or StrFldVal = "" Then
                                    GoTo LastVal
                                End If
                            End If

                            If StrFldVal Is Nothing Or StrFldVal = "" Then
                                StrFldVal = "''"
                            Else
                                If Me.Item(k).pDataType = SqlDbType.DateTime Then
                                    StrFldVal = " " & ModVariable.DFStart & StrFldVal & ModVariable.DFEnd & " "
                                Else
                                    ' Grid values always go through ReplaceQuata before escaping,
                                    ' since AddCol takes no flag to turn it off.
                                    StrFldVal = "'" & EscapeSqlText(ReplaceQuata(StrFldVal)) & "'"
                                End If
                            End If

                            If StrFld = "" Then
                                StrFld = StrFldName
                            Else
                                StrFld = StrFld & ", " & StrFldName
                            End If

                            If StrFldVal1 = "" Then
                                StrFldVal1 = StrFldVal
                            Else
                                StrFldVal1 = StrFldVal1 & ", " & StrFldVal
                            End If
                        End If
                        j = j + 1
                    End If

                Next
                ''''''''''' Manipulation
                If StrFld <> "" Then
                    ' A new key per row, kept in FkVal, so after the loop FkVal holds the last
                    ' inserted row's key.
                    FkVal = clsConnection.GetKey("GetKey", 3, True)
                    ' The link column takes PkVal, the child key column takes the new key, and the
                    ' same audit columns as the main insert follow.
                    StrFld = StrFld & ", " & Me.FkNm & " , " & Me.SubTblPkName & " , CoCode , YearID , UserID , EntryDate "
                    StrFldVal1 = StrFldVal1 & ", '" & PkVal & "' , '" & FkVal & "' , " & UsrRegister.ModVariable.CoCode & " , " & UsrRegister.ModVariable.YearID & " , '" & UsrRegister.ModVariable.UserID & "' , " & ModVariable.DFStart & Format(Now, ModVariable.DateFormatStore) & ModVariable.DFEnd & " "
                    strSubQuary = strSubQuary & "  INSERT INTO " & Me.SubTblNm & " ( " & StrFld & " ) VALUES ( " & StrFldVal1 & " )  ;  "
                End If
LastVal:
                ' Reset for each row so the next row starts with empty column and value lists.
                StrFldVal1 = ""
                StrFld = ""
            Next

            ' DELETE first, then the INSERTs, all joined with " ; " and left for the caller to run
            ' as one batch.
            MakeInsertStringForGrid = strSubQuary

        Catch ex As Exception
            UsrRegister.ModErrorHand.ErrorLogWrite(System.Reflection.MethodBase.GetCurrentMethod.Name(), System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, CType(0, UsrRegister.BtMsgType), True)
        End Try
AA:
    End Function
#End Region

End Class
End Namespace
