''' <summary>
''' Edits the value of one XML attribute. ShowDialog must store the attribute before Load fills the
''' label and textbox. OK writes the trimmed text straight back into that attribute, and closing any
''' other way leaves it unchanged.
''' </summary>
Public Class EditAttributeDialog

    Private A As Xml.XmlAttribute

    Public Overloads Function ShowDialog(ByVal Owner As IWin32Window, ByVal Att As Xml.XmlAttribute) As DialogResult
        Me.A = Att
        Return MyBase.ShowDialog(Owner)
    End Function

    Private Sub EditAttributeDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblAtt.Text = "Enter a new value for """ & Me.A.Name & """:"
        Me.txtAtt.Text = Me.A.Value
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.A.Value = Me.txtAtt.Text.Trim
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
