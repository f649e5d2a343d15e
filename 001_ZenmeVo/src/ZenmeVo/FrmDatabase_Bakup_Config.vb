' Placeholder: being written (issue 17).
Namespace ZenmeVo
Public Class FrmDatabase_Bakup_Config
    Inherits Form
End Class
End Namespace
