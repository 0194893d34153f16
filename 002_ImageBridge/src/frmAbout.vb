''' <summary>
''' The Help / About window.
''' </summary>
Public Class frmAbout
    Inherits Form
End Class
