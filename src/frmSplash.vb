''' <summary>
''' Shown by My.Application while frmCatalog is being created.
''' </summary>
Public Class frmSplash
End Class
