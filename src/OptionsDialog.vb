''' <summary>
''' Copies three settings from Cfg into the checkboxes when the dialog loads, and writes them back
''' only when OK is clicked, so closing the dialog any other way leaves Cfg unchanged.
''' </summary>
Public Class OptionsDialog

    Private Sub OptionsDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.chkStartMaximized.Checked = Cfg.StartMaximized
        Me.chkStartInDirectMode.Checked = Cfg.StartInDirectMode
        Me.chkAllowXmlEditing.Checked = Cfg.AllowXmlEditing

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Cfg.StartMaximized = Me.chkStartMaximized.Checked
        Cfg.StartInDirectMode = Me.chkStartInDirectMode.Checked
        Cfg.AllowXmlEditing = Me.chkAllowXmlEditing.Checked
        ' Setting DialogResult closes a modally shown dialog and makes ShowDialog return OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

End Class
