''' <summary>
''' Extended list view styles for the thumbnail lists.
''' </summary>
Public Class LVHelper
    ''' <summary>
    ''' Full-row selection and item tips, as the native extended styles give them; the rest (double
    ''' buffering, border select) has no ListView property and is left to the toolkit.
    ''' </summary>
    Public Shared Sub SetExStyles(ByVal lv As ListView)
        lv.FullRowSelect = True
        lv.ShowItemToolTips = True
    End Sub
End Class
