Option Compare Text
Option Explicit On
Option Strict On

''' <summary>
''' Shared wrappers over clsSQL_Connector_Web. ConString_Web must be set before any call except
''' CheckConnection_Web and GetConnectionString_Web, which take their own values.
''' </summary>
Public Class clsConnection_Web

    ''' <summary>
    ''' Shared across the whole application, so every wrapper that takes no connection string
    ''' argument reads whatever value it holds at the moment of the call, and changing it redirects
    ''' all later calls.
    ''' </summary>
    Public Shared ConString_Web As String

    Public Shared Function FillDataSet_Web(sStr As String,
                                            Optional ByVal ConType As Integer = 3,
                                            Optional pRise_Error As Boolean = True) As DataSet
        ' Returns Nothing if the call throws. The catch always passes True to the log, whatever
        ' pRise_Error is.
        FillDataSet_Web = Nothing
        ' A new connector is built for each call, so the only state calls share is ConString_Web.
        Try
            Dim lclsSQLConnector As clsSQL_Connector_Web
            lclsSQLConnector = New clsSQL_Connector_Web
            ' sStr, ConString_Web and pRise_Error are passed through to the connector, and its
            ' result becomes the return value.
            FillDataSet_Web = lclsSQLConnector.FillDataSet(sStr, ConString_Web, pRise_Error)
            lclsSQLConnector = Nothing
        Catch ex As Exception
            ' The method and class names come from reflection, and sStr is passed as the detail,
            ' so the log entry records which wrapper failed and the SQL it was running.
            ErrorLogWrite_Web(Reflection.MethodBase.GetCurrentMethod().Name,
                               Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString,
                               ex.Message,
                               sStr,
                               BtMsgType.BtError,
                               True)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' TblNm defaults to "" and is passed through to the connector as it stands.
    ''' </summary>
    Public Shared Function FillDataTable_Web(sStr As String, Optional TblNm As String = "",
                                              Optional Ds As System.Data.DataSet = Nothing,
                                              Optional ConType As Integer = 3,
                                              Optional pRise_Error As Boolean = True) As DataSet
        ' Ds is handed on unchanged. Returns Nothing if the call throws.
        FillDataTable_Web = Nothing
        Try
            Dim lclsSQLConnector As clsSQL_Connector_Web
            lclsSQLConnector = New clsSQL_Connector_Web
            FillDataTable_Web = lclsSQLConnector.FillDataTable(sStr, ConString_Web, TblNm, Ds, pRise_Error)
            lclsSQLConnector = Nothing
        Catch ex As Exception
            ' Unlike FillDataSet_Web, this catch passes pRise_Error to the log, so a caller
            ' passing False changes how the failure is logged.
            ErrorLogWrite_Web(Reflection.MethodBase.GetCurrentMethod().Name,
                               Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString,
                               ex.Message,
                               sStr,
                               BtMsgType.BtError,
                               pRise_Error)
        Finally

        End Try
    End Function

    Public Shared Function ExicuteNoneQuery_Web(sStr As String,
                                                 Optional ConType As Integer = 3,
                                                 Optional pRise_Error As Boolean = True) As Boolean
        ' False is the result whenever the connector call throws; otherwise the connector's
        ' Boolean is returned.
        ExicuteNoneQuery_Web = False
        Try
            Dim lclsSQLConnector As clsSQL_Connector_Web
            lclsSQLConnector = New clsSQL_Connector_Web
            ' The query text goes to the connector unchanged, with ConString_Web as the
            ' connection.
            ExicuteNoneQuery_Web = lclsSQLConnector.ExicuteNoneQuery(sStr, ConString_Web, pRise_Error)
            lclsSQLConnector = Nothing
        Catch ex As Exception
            ' Logs the failing statement and passes on the caller's pRise_Error flag.
            ErrorLogWrite_Web(Reflection.MethodBase.GetCurrentMethod().Name,
                               Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString,
                               ex.Message,
                               sStr,
                               BtMsgType.BtError,
                               pRise_Error)
        Finally

        End Try
    End Function

    Public Shared Function RecordExist_Web(sStr As String,
                                            Optional ConType As Integer = 3,
                                            Optional pRise_Error As Boolean = True) As Integer
        ' Returns 0, not -1, if the call itself throws here.
        RecordExist_Web = 0
        Dim iResult As Integer = 0
        Try
            Dim lclsSQLConnector As clsSQL_Connector_Web
            lclsSQLConnector = New clsSQL_Connector_Web
            ' The connector's Integer is returned as is. CheckTableName treats any value above 0
            ' as "exists", so 0 from a failed call here reads as "not found".
            RecordExist_Web = lclsSQLConnector.RecordExist(sStr, ConString_Web, pRise_Error)
            lclsSQLConnector = Nothing
        Catch ex As Exception
            ErrorLogWrite_Web(Reflection.MethodBase.GetCurrentMethod().Name,
                               Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString,
                               ex.Message,
                               sStr,
                               BtMsgType.BtError,
                               True)
            iResult = -1
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Takes its own connection string instead of ConString_Web.
    ''' </summary>
    Public Shared Function CheckConnection_Web(ByVal sConStr As String) As Boolean
        ' False is also what the caller gets when the connector call throws, because the catch
        ' leaves this value in place.
        CheckConnection_Web = False
        Try
            ' "Or" evaluates both sides. In Visual Basic, Nothing = "" is True, so a Nothing
            ' argument still returns False without an exception.
            If sConStr Is Nothing Or sConStr = "" Then
                Return False
            End If

            Dim lclsSQLConnector As clsSQL_Connector_Web
            lclsSQLConnector = New clsSQL_Connector_Web
            ' Uses sConStr rather than ConString_Web, so a string can be tested before it is
            ' stored in the shared field.
            CheckConnection_Web = lclsSQLConnector.CheckConnection(sConStr)
            lclsSQLConnector = Nothing
        Catch ex As Exception
            ' The detail is the fixed text "Connection Error", so the connection string itself is
            ' not passed to the log.
            ErrorLogWrite_Web(Reflection.MethodBase.GetCurrentMethod().Name,
                               Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString,
                               ex.Message,
                               "Connection Error",
                               BtMsgType.BtError,
                               True)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' sMode 0 builds a Windows-authentication string and ignores sUID and sPWD. Any other value
    ''' uses them. For ("srv","u","p","db",1) the result is "SERVER=srv;UID=u;PWD=p;DATABASE=db".
    ''' </summary>
    Public Shared Function GetConnectionString_Web(ByVal sServer As String,
                                                    ByVal sUID As String,
                                                    ByVal sPWD As String,
                                                    ByVal sDBaseName As String,
                                                    ByVal sMode As Integer) As String
        ' "" is what the caller receives when building the string throws.
        GetConnectionString_Web = ""
        ' A Nothing argument that gets trimmed throws here. The error is logged and "" is
        ' returned.
        Try
            If sMode = 0 Then
                ' Only sServer and sDBaseName are trimmed here, so Nothing in sUID or sPWD does
                ' not throw in this branch. For (" srv ", , , " db ", 0) the result is
                ' "SERVER=srv;Integrated Security=SSPI;Persist Security Info=False;DATABASE=db".
                GetConnectionString_Web = "SERVER=" & sServer.Trim & ";Integrated Security=SSPI;Persist Security Info=False;DATABASE=" & sDBaseName.Trim & ""
            Else
                ' Every one of the four values is trimmed, so any of them being Nothing throws and
                ' sends control to the catch.
                GetConnectionString_Web = "SERVER=" & sServer.Trim & ";UID=" & sUID.Trim & ";PWD=" & sPWD.Trim & ";DATABASE=" & sDBaseName.Trim & ""
            End If
        Catch ex As Exception
            ' ex.Source is logged as the detail in place of a query, because this method runs no
            ' SQL.
            ErrorLogWrite_Web(Reflection.MethodBase.GetCurrentMethod().Name,
                               Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString,
                               ex.Message,
                               ex.Source,
                               BtMsgType.BtError,
                               True)
        End Try
    End Function

    Public Shared Function ExecuteScalar_Web(sStr As String,
                                              Optional ConType As Integer = 3,
                                              Optional pRise_Error As Boolean = True) As Integer
        ' Returns 0 if the call throws.
        ExecuteScalar_Web = 0
        Try
            Dim lclsSQLConnector As clsSQL_Connector_Web
            lclsSQLConnector = New clsSQL_Connector_Web
            ' The connector's result is assigned to an Integer return, so callers get an Integer
            ' whatever the query selects.
            ExecuteScalar_Web = lclsSQLConnector.ExecuteScalar(sStr, ConString_Web, pRise_Error)
            lclsSQLConnector = Nothing
        Catch ex As Exception
            ' Logging uses the caller's pRise_Error flag, as in ExicuteNoneQuery_Web.
            ErrorLogWrite_Web(Reflection.MethodBase.GetCurrentMethod().Name,
                               Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString,
                               ex.Message,
                               sStr,
                               BtMsgType.BtError,
                               pRise_Error)
        Finally

        End Try
    End Function


    ''' <summary>
    ''' Checks sys.Tables of the database in ConString_Web. Returns False when the count is 0 or
    ''' when anything fails.
    ''' </summary>
    Public Shared Function CheckTableName(ByVal sTableName As String, ByVal ConType As Integer) As Boolean
        ' A path that throws reaches the catch, then ends without a Return, so the function gives
        ' its default value, False.
        Try
            Dim sQuery As String = ""
            ' Doubling single quotes keeps the name a single literal. O'Brien becomes 'O''Brien'.
            sQuery = " select count(*) as cnt from sys.Tables A Where A.Name = '" & Replace(sTableName, "'", "''") & "'"
            ' The query yields a count, and RecordExist_Web reads it against ConString_Web.
            ' ConType is passed on, but the shared connection string still chooses the database.
            ' For "Orders", the query is "... Where A.Name = 'Orders'", and any count of 1 or more
            ' returns True.
            If RecordExist_Web(sQuery, ConType) > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorLogWrite_Web(Reflection.MethodBase.GetCurrentMethod().Name,
                               Reflection.MethodBase.GetCurrentMethod().DeclaringType.ToString,
                               ex.Message,
                               ex.Source,
                               BtMsgType.BtError,
                               True)
        End Try
    End Function

    ''' <summary>
    ''' The enum is backed by Integer, so ALL and None widen to -1 and 0 wherever an Integer is
    ''' expected, even under Option Strict On.
    ''' </summary>
    Public Enum None_All As Integer
        ALL = -1
        None = 0
    End Enum

End Class
