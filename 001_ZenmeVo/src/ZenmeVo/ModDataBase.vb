' Declares a query string, a DataSet and a DataView at module level; Dim makes them private to
' ModDataBase, and every ModDataBase member shares one copy of each.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO
Imports System.DirectoryServices
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports ThoughtWorks.QRCode.Codec
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Drawing2D
Imports NCalc
Namespace ZenmeVo
Partial Module ModDataBase

#Region "Variable"

    Dim sQry As String

    Dim Ds As DataSet
    Dim Dw As DataView

#End Region

End Module
End Namespace
