' Placeholder: being written (issue 17).
Namespace ZenmeVo
Public Class FrmUserMaster
    Inherits Form
End Class
End Namespace
