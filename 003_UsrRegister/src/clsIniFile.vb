' Stores database connection settings as an XML document with a System root and one child element
' per setting, and loads them back into this class's properties. IniFileCreate writes all ten
' elements in a fixed order. IniUpdate replaces the text of one node found by an XPath expression
' and saves the file. iniFileRead copies the children into the properties by position through the
' Sys enum, so the write order in IniFileCreate and the enum values must stay in step. Each
' function returns False instead of raising when something throws.
Imports System.Xml

Public Class clsIniFile

#Region "Variable Declaration"

    Private m_Server_Name As String
    Private m_Main_DataBase As String
    Private m_User_Name As String
    Private m_Password As String
    Private m_Mode As String
    Private m_Version As String
    Private m_DataBase_Type As Integer
    Private m_Access_Db_Path As String
    Private m_Access_Main_Db_Path As String
    Private m_Application_Initialize As Integer

#End Region

#Region "Property Of Class"

    Public Property DataBase_Type() As Integer
        Get
            Return m_DataBase_Type
        End Get
        Set(ByVal value As Integer)
            m_DataBase_Type = value
        End Set
    End Property

    Public Property Server_Name() As String
        Get
            Return m_Server_Name
        End Get
        Set(ByVal value As String)
            m_Server_Name = value
        End Set
    End Property

    Public Property Main_DataBase() As String
        Get
            Return m_Main_DataBase
        End Get
        Set(ByVal value As String)
            m_Main_DataBase = value
        End Set
    End Property

    Public Property User_Name() As String
        Get
            Return m_User_Name
        End Get
        Set(ByVal value As String)
            m_User_Name = value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return m_Password
        End Get
        Set(ByVal value As String)
            m_Password = value
        End Set
    End Property

    Public Property Mode() As String
        Get
            Return m_Mode
        End Get
        Set(ByVal value As String)
            m_Mode = value
        End Set
    End Property

    Public Property Version() As String
        Get
            Return m_Version
        End Get
        Set(ByVal value As String)
            m_Version = value
        End Set
    End Property

    Public Property Access_Main_Db_Path() As String
        Get
            Return m_Access_Main_Db_Path
        End Get
        Set(ByVal value As String)
            m_Access_Main_Db_Path = value
        End Set
    End Property

    Public Property Access_Db_Path() As String
        Get
            Return m_Access_Db_Path
        End Get
        Set(ByVal value As String)
            m_Access_Db_Path = value
        End Set
    End Property

    Public Property Application_Initialize() As Integer
        Get
            Return m_Application_Initialize
        End Get
        Set(ByVal value As Integer)
            m_Application_Initialize = value
        End Set
    End Property

#End Region

#Region "Enum"
    ''' <summary>
    ''' Each value is the zero-based position of a child under System as IniFileCreate writes it;
    ''' for example, Pass = 3 is the fourth element. iniFileRead uses these values as indexes, so
    ''' inserting an element in the writer shifts every later value.
    ''' </summary>
    Enum Sys
        ServerName = 0
        DataBase = 1
        User = 2
        Pass = 3
        Mode = 4
        Version = 5
        DataBase_Type = 6
        Access_Main_Db_Path = 7
        Access_Db_Path = 8
        Application_Initialize = 9
    End Enum

#End Region

    ''' <summary>
    ''' This function used to create a ini file.
    ''' </summary>
    Public Function IniFileCreate(ByVal sServerName As String, _
                                  ByVal sUser As String, _
                                  ByVal sPass As String, _
                                  ByVal sMode As String, _
                                  ByVal sPath As String, _
                                  ByVal MainDb As String, _
                                  Optional ByVal Access_Main_DB_Path As String = "", _
                                  Optional ByVal Access_Db_Path As String = "", _
                                  Optional ByVal Application_Initialize As Integer = 0, _
                                  Optional ByVal pDataBase_Type As Integer = 0) As Boolean
        Try
            ' Set before any work so that an exception anywhere, such as an unwritable sPath,
            ' leaves the result False.
            IniFileCreate = False
            Dim pSettings As New XmlWriterSettings
            pSettings.Indent = True
            pSettings.IndentChars = ("    ")
            ' XmlWriter.Create replaces any existing file at sPath, and the Using block disposes
            ' the writer even if a write throws.
            Using pXmlw As XmlWriter = XmlWriter.Create(sPath, pSettings)
                pXmlw.WriteStartElement("System")
                pXmlw.WriteElementString("Server", sServerName)
                ' Appending an empty string turns a Nothing MainDb into empty text.
                pXmlw.WriteElementString("DataBase", MainDb & "")
                pXmlw.WriteElementString("User", sUser)
                pXmlw.WriteElementString("Pass", sPass)
                pXmlw.WriteElementString("Mode", sMode)
                ' The version is always written as "1", whatever the Version property holds; the
                ' element name does not matter to iniFileRead, which reads by position.
                pXmlw.WriteElementString("Verstion", "1")
                ' The Integer arguments here and for Application_Initialize are converted
                ' implicitly to their string form, so 0 becomes "0".
                pXmlw.WriteElementString("DataBase_Type", pDataBase_Type)
                pXmlw.WriteElementString("Access_Main_DataBase_Path", Access_Main_DB_Path)
                pXmlw.WriteElementString("Access_DataBase_Path", Access_Db_Path)
                pXmlw.WriteElementString("Application_Initialize", Application_Initialize)
                pXmlw.WriteEndElement()
                pXmlw.Flush()
                pXmlw.Close()

            End Using
            ' Reached only when every write and the close succeeded.
            IniFileCreate = True
            pSettings = Nothing
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' This function used to update the ini file.
    ''' </summary>
    Public Function IniUpdate(ByVal sNewValues As String, ByVal NodeName As String, ByVal sPath As String) As Boolean
        Try
            IniUpdate = False
            Dim xmlDoc As XmlDocument = New XmlDocument()
            ' A missing or malformed file throws here, and the function returns False with nothing
            ' saved.
            xmlDoc.Load(sPath)
            ' NodeName is an XPath expression evaluated from the document node, so a path such as
            ' /System/Mode selects that setting; only the first match is changed.
            Dim Node As XmlNode = xmlDoc.SelectSingleNode(NodeName)
            If Not Node Is Nothing Then
                Node.InnerText = sNewValues
            Else
                ' When the node is missing, a message is shown, the file is not saved
                ' and the function returns False.
                MsgBox("Couldn't find Bob.", vbOKOnly, sMSG_Title)
                Exit Function
            End If
            ' Saving rewrites the whole document at sPath and keeps every other element as it was
            ' loaded.
            xmlDoc.Save(sPath)
            IniUpdate = True
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' This function used to read the ini file.
    ''' </summary>
    Public Function iniFileRead(ByVal sPath As String) As Boolean
        Try
            iniFileRead = False
            ' A missing file returns False without touching the current property values.
            If IO.File.Exists(sPath) = False Then Exit Function
            Dim xDoc As XmlDocument = New XmlDocument()
            ' XmlDocument.Load drops the indentation whitespace by default, so child positions
            ' match the order in which the elements were written.
            xDoc.Load(sPath)
            ' Matches only a document element named System, so the loop runs at most once. If the
            ' root has another name, the list is empty and the function still returns True with no
            ' property changed.
            Dim xList As XmlNodeList = xDoc.SelectNodes("/System")

            For Each xN As XmlNode In xList

                ' Index 0 is the Sys.ServerName position. With fewer than ten children, Item
                ' returns Nothing at the first missing index and the InnerText access throws. The
                ' function then returns False, although the earlier properties have already been
                ' overwritten.
                Server_Name = xN.ChildNodes.Item(0).InnerText
                Main_DataBase = xN.ChildNodes.Item(Sys.DataBase).InnerText
                User_Name = xN.ChildNodes.Item(Sys.User).InnerText
                Password = xN.ChildNodes.Item(Sys.Pass).InnerText
                Mode = xN.ChildNodes.Item(Sys.Mode).InnerText
                Version = xN.ChildNodes.Item(Sys.Version).InnerText
                ' The text is converted implicitly to Integer. Text that is not a number throws
                ' here and ends the read with a False result.
                DataBase_Type = xN.ChildNodes.Item(Sys.DataBase_Type).InnerText
                Access_Main_Db_Path = xN.ChildNodes.Item(Sys.Access_Main_Db_Path).InnerText
                Access_Db_Path = xN.ChildNodes.Item(Sys.Access_Db_Path).InnerText
                Application_Initialize = xN.ChildNodes.Item(Sys.Application_Initialize).InnerText
            Next
            iniFileRead = True
            xList = Nothing
        Catch ex As Exception
        End Try
    End Function

End Class
