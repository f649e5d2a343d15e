' Placeholder: being written (issue 17).
Namespace ZenmeVo
Public Class FrmServerSetting
    Inherits Form
End Class
End Namespace
