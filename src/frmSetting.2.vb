Partial Public Class frmSetting
    Inherits System.Windows.Forms.Form

End Class
