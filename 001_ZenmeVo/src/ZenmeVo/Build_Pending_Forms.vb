' BUILD SCAFFOLD, not program code: empty stand-ins for forms whose files are still in the
' Compile Remove list of App.vbproj (other helpers' work in progress), so that the start, the MDI
' window and ModMain build meanwhile. Delete each class here when its real files join the build.
Namespace ZenmeVo
Partial Public Class FrmSlipEntry
    Inherits Form
End Class
Partial Public Class FrmComport_Setup
    Inherits Form
End Class
Partial Public Class FrmAnalysisReports
    Inherits Form
End Class
End Namespace
