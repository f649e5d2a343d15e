Imports System.IO
Imports System.Management
Imports System.Xml
''' <summary>
''' Holds facility settings kept in an XML file whose root element is System, with ten child
''' elements in a fixed order. IniFileCreate writes that layout, and IniUpdate replaces the text of
''' one element chosen by XPath. iniFileRead loads the children back into the properties by
''' position. The write order, the Sys enum values and the read indexes must therefore stay in step.
''' </summary>
Public Class clsxFacility
    ''' <summary>
    ''' These backing fields are filled by iniFileRead. IniFileCreate writes its parameters straight
    ''' to the file and does not set them.
    ''' </summary>
    Dim m_CCTV As Integer
    Dim m_SMS_Email As Integer
    Dim m_Slip_Entry_Multi As Integer
    Dim m_Para2 As String
    Dim m_Para3 As String
    Dim m_Para4 As String
    Dim m_Para5 As String
    Dim m_Para6 As String
    Dim m_iPara7 As Integer
    Dim m_iPara8 As Integer

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Creates or overwrites the file at sPath. iSlip_Entry_Multi is a String; an empty value is
    ''' written as "0" so that iniFileRead's CInt on index 2 succeeds. Returns True once the writer
    ''' closes. Any exception is caught, and the function then returns the default False.
    ''' </summary>
    Public Function IniFileCreate(ByVal sPath As String, ByVal iCCTV As Integer, ByVal iSMS_Email As Integer, Optional ByVal iSlip_Entry_Multi As String = "", _
             Optional ByVal sPara2 As String = "", Optional ByVal sPara3 As String = "", _
            Optional ByVal sPara4 As String = "", Optional ByVal sPara5 As String = "", _
            Optional ByVal sPara6 As String = "", Optional ByVal iPara7 As Integer = 0, Optional ByVal iPara8 As Integer = 0) As Boolean
        Try
            Dim flag As Boolean = False
            Dim xSetting As New XmlWriterSettings()
            xSetting.Indent = True
            xSetting.IndentChars = ("    ")
            ' Create the XmlWriter object and write some content.
            Using writer As XmlWriter = XmlWriter.Create(sPath, xSetting)
                writer.WriteStartElement("System")
                writer.WriteElementString("CCTV", CStr(iCCTV))
                writer.WriteElementString("SMS_Email", CStr(iSMS_Email))
                writer.WriteElementString("Slip_Entry_Multi", If(String.IsNullOrEmpty(iSlip_Entry_Multi), "0", iSlip_Entry_Multi))
                writer.WriteElementString("sPara2", sPara2)
                writer.WriteElementString("sPara3", sPara3)
                writer.WriteElementString("sPara4", sPara4)
                writer.WriteElementString("sPara5", sPara5)
                writer.WriteElementString("sPara6", sPara6)
                writer.WriteElementString("iPara7", CStr(iPara7))
                writer.WriteElementString("iPara8", CStr(iPara8))
                ' These comments are written after the ten elements, so they become child nodes 10
                ' and later. They do not shift positions 0 to 9, which iniFileRead reads.
                writer.WriteComment("After Change XFacility File Setting You Should Auto initialize From "" System Setting - Admin Setting"" ")

                writer.WriteComment("sPara2 = Diesel_InOut")
                writer.WriteComment("sPara3 = Language")


                writer.WriteEndElement()
                writer.Flush()
                writer.Close()
            End Using
            flag = True
            xSetting = Nothing
            Return flag
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' NodeName is an XPath expression, for example "/System/CCTV", and only its first match is
    ''' changed. The file is loaded, changed in memory and saved back to the same path. If nothing
    ''' matches, a message is shown, the file is left untouched and False is returned.
    ''' </summary>
    Public Function IniUpdate(ByVal sNewValues As String, ByVal NodeName As String, ByVal sPath As String) As Boolean
        Try
            Dim flag As Boolean = False
            Dim doc As New XmlDocument()
            ' Clearing the resolver stops the load from fetching external resources, such as DTDs
            ' that the file references.
            doc.XmlResolver = Nothing
            doc.Load(sPath)
            Dim root As XmlNode = doc.SelectSingleNode(NodeName)
            If root IsNot Nothing Then
                root.InnerText = sNewValues
            Else
                MsgBox("Couldn't find Bob.", MsgBoxStyle.OkOnly, sMSG_Title)
                Return flag
            End If
            doc.Save(sPath)
            flag = True
            Return flag
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, sMSG_Title)
            Return False
        End Try
    End Function

    Public Function iniFileRead(ByVal sPath As String) As Boolean
        Try
            Dim flag As Boolean = False
            ' A missing file skips this block, so the function returns the default False with no
            ' message and the properties keep their earlier values.
            If File.Exists(sPath) Then
                Dim doc As New XmlDocument()
                doc.XmlResolver = Nothing
                doc.Load(sPath)
                ' XML allows only one root element, so this loop runs at most once.
                Dim roots As XmlNodeList = doc.SelectNodes("/System")
                Dim node As XmlNode
                For Each node In roots
                    ' Children are read by index, matching the Sys values. An element or comment
                    ' inserted before iPara8 would shift these positions. CInt throws on
                    ' non-numeric text; that is caught below, and the properties assigned before
                    ' the failure keep their new values.
                    CCTV = CInt(node.ChildNodes.Item(0).InnerText)
                    SMS_Email = CInt(node.ChildNodes.Item(1).InnerText)
                    Slip_Entry_Multi = CInt(node.ChildNodes.Item(2).InnerText)
                    Para2 = node.ChildNodes.Item(3).InnerText
                    Para3 = node.ChildNodes.Item(4).InnerText
                    Para4 = node.ChildNodes.Item(5).InnerText
                    Para5 = node.ChildNodes.Item(6).InnerText
                    Para6 = node.ChildNodes.Item(7).InnerText
                    Para7 = CInt(node.ChildNodes.Item(8).InnerText)
                    Para8 = CInt(node.ChildNodes.Item(9).InnerText)
                Next node
                flag = True
                roots = Nothing
                Return flag
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, sMSG_Title)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Names each child's position under System, equal to the indexes iniFileRead uses.
    ''' </summary>
    Public Enum Sys
        CCTV = 0
        SMS_Email = 1
        Slip_Entry_Multi = 2

        sPara2 = 3
        sPara3 = 4
        sPara4 = 5
        sPara5 = 6
        sPara6 = 7
        iPara7 = 8
        iPara8 = 9
    End Enum

    Public Property Slip_Entry_Multi() As Integer
        Get
            Return m_Slip_Entry_Multi
        End Get
        Set(ByVal value As Integer)
            m_Slip_Entry_Multi = value
        End Set
    End Property

    Public Property Para2() As String
        Get
            Return m_Para2
        End Get
        Set(ByVal value As String)
            m_Para2 = value
        End Set
    End Property

    Public Property Para3() As String
        Get
            Return m_Para3
        End Get
        Set(ByVal value As String)
            m_Para3 = value
        End Set
    End Property

    Public Property Para4() As String
        Get
            Return m_Para4
        End Get
        Set(ByVal value As String)
            m_Para4 = value
        End Set
    End Property

    Public Property Para5() As String
        Get
            Return m_Para5
        End Get
        Set(ByVal value As String)
            m_Para5 = value
        End Set
    End Property

    Public Property Para6() As String
        Get
            Return m_Para6
        End Get
        Set(ByVal value As String)
            m_Para6 = value
        End Set
    End Property

    Public Property CCTV() As Integer
        Get
            Return m_CCTV
        End Get
        Set(ByVal value As Integer)
            m_CCTV = value
        End Set
    End Property

    Public Property SMS_Email() As Integer
        Get
            Return m_SMS_Email
        End Get
        Set(ByVal value As Integer)
            m_SMS_Email = value
        End Set
    End Property

    ''' <summary>
    ''' Para7 is filled from the iPara7 element through CInt. An empty or non-numeric element there
    ''' makes iniFileRead show an error and return False.
    ''' </summary>
    Public Property Para7() As Integer
        Get
            Return m_iPara7
        End Get
        Set(ByVal value As Integer)
            m_iPara7 = value
        End Set
    End Property

    Public Property Para8() As Integer
        Get
            Return m_iPara8
        End Get
        Set(ByVal value As Integer)
            m_iPara8 = value
        End Set
    End Property

End Class
