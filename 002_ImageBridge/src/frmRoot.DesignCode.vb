Partial Public Class frmRoot
    Inherits System.Windows.Forms.Form
#Region "Design Code"

#End Region
End Class
