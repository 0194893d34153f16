''' <summary>
''' Imports and exports ImageBridge's settings: every value RegistryManager keeps, to and from an XML
''' file (&lt;Settings&gt;&lt;Setting Name="..."&gt;value&lt;/Setting&gt;...&lt;/Settings&gt;).
''' </summary>
Public Class frmMigrate

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If sfdSettings.ShowDialog() <> DialogResult.OK Then Return
        Dim settings As New XElement("Settings")
        For Each name As String In RegistryManager.GetValueNames()
            ' Each value becomes the element's text and the Name attribute keeps its key, which is
            ' the pair that import reads back.
            settings.Add(New XElement("Setting", New XAttribute("Name", name), RegistryManager.GetValue(name)))
        Next
        settings.Save(sfdSettings.FileName)
        MessageBox.Show(String.Format("{0} settings exported.", settings.Elements().Count()), Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        If ofdSettings.ShowDialog() <> DialogResult.OK Then Return
        ' Only direct Setting children are read, and the list is built once so the loop and the
        ' count report the same elements.
        Dim settings = XElement.Load(ofdSettings.FileName).Elements("Setting").ToList()
        For Each setting As XElement In settings
            ' Values are written over existing ones, and values not in the file are left as they
            ' were.
            RegistryManager.SetValue(setting.Attribute("Name").Value, setting.Value)
        Next
        MessageBox.Show(String.Format("{0} settings imported.", settings.Count), Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
