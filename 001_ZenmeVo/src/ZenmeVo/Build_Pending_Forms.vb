' An empty form for a class that the program calls and that no file holds.
Namespace ZenmeVo
' The product holds no import form: the system setting's Import Data button opens this empty one.
Public Class FrmImport_Data
    Inherits Form
End Class
End Namespace
