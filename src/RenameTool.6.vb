Option Strict Off

Partial Public Class RenameTool
    Inherits System.Windows.Forms.Form

End Class
