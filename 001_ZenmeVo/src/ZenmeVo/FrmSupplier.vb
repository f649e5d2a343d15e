' Placeholder: being written (issue 17).
Namespace ZenmeVo
Public Class FrmSupplier
    Inherits Form
End Class
End Namespace
