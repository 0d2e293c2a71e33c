''' <summary>
''' Declares the form class with an empty body, adding no members or behaviour.
''' </summary>
Public Class frmTool_TrackInfo

End Class
