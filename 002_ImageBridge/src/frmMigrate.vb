''' <summary>
''' Imports and exports ImageBridge's settings.
''' </summary>
Public Class frmMigrate
    Inherits Form
End Class
