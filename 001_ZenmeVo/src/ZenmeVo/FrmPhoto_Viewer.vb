' Placeholder: being written (issue 17).
Namespace ZenmeVo
Public Class FrmPhoto_Viewer
    Inherits Form
End Class
End Namespace
