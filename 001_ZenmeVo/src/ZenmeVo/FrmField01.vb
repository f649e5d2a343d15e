' Placeholder: being written (issue 17).
Namespace ZenmeVo
Public Class FrmField01
    Inherits Form
End Class
Public Class FrmField02
    Inherits Form
End Class
Public Class FrmField03
    Inherits Form
End Class
End Namespace
