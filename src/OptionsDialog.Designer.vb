<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.chkStartMaximized = New System.Windows.Forms.CheckBox
        Me.chkStartInDirectMode = New System.Windows.Forms.CheckBox
        Me.chkAllowXmlEditing = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(152, 96)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(232, 96)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkStartMaximized
        '
        Me.chkStartMaximized.AutoSize = True
        Me.chkStartMaximized.Location = New System.Drawing.Point(12, 12)
        Me.chkStartMaximized.Name = "chkStartMaximized"
        Me.chkStartMaximized.Size = New System.Drawing.Size(99, 17)
        Me.chkStartMaximized.TabIndex = 0
        Me.chkStartMaximized.Text = "Start maximized"
        Me.chkStartMaximized.UseVisualStyleBackColor = True
        '
        'chkStartInDirectMode
        '
        Me.chkStartInDirectMode.AutoSize = True
        Me.chkStartInDirectMode.Location = New System.Drawing.Point(12, 32)
        Me.chkStartInDirectMode.Name = "chkStartInDirectMode"
        Me.chkStartInDirectMode.Size = New System.Drawing.Size(117, 17)
        Me.chkStartInDirectMode.TabIndex = 1
        Me.chkStartInDirectMode.Text = "Start in direct mode"
        Me.chkStartInDirectMode.UseVisualStyleBackColor = True
        '
        'chkAllowXmlEditing
        '
        Me.chkAllowXmlEditing.AutoSize = True
        Me.chkAllowXmlEditing.Location = New System.Drawing.Point(12, 52)
        Me.chkAllowXmlEditing.Name = "chkAllowXmlEditing"
        Me.chkAllowXmlEditing.Size = New System.Drawing.Size(110, 17)
        Me.chkAllowXmlEditing.TabIndex = 2
        Me.chkAllowXmlEditing.Text = "Allow XML editing"
        Me.chkAllowXmlEditing.UseVisualStyleBackColor = True
        '
        'OptionsDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(318, 129)
        Me.Controls.Add(Me.chkAllowXmlEditing)
        Me.Controls.Add(Me.chkStartInDirectMode)
        Me.Controls.Add(Me.chkStartMaximized)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkStartMaximized As System.Windows.Forms.CheckBox
    Friend WithEvents chkStartInDirectMode As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowXmlEditing As System.Windows.Forms.CheckBox
End Class
