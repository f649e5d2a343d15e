' Placeholder: being written (issue 17).
Namespace ZenmeVo
Public Class FrmDelete_Slip_Data
    Inherits Form
End Class
End Namespace
