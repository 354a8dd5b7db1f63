<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerifyError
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
        Me.VerifyTextBox = New System.Windows.Forms.TextBox()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'VerifyTextBox
        '
        Me.VerifyTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VerifyTextBox.BackColor = System.Drawing.Color.Black
        Me.VerifyTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VerifyTextBox.ForeColor = System.Drawing.Color.White
        Me.VerifyTextBox.Location = New System.Drawing.Point(6, 8)
        Me.VerifyTextBox.Multiline = True
        Me.VerifyTextBox.Name = "txtVerify"
        Me.VerifyTextBox.ReadOnly = True
        Me.VerifyTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.VerifyTextBox.Size = New System.Drawing.Size(356, 168)
        Me.VerifyTextBox.TabIndex = 4
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OkButton.Location = New System.Drawing.Point(281, 185)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 5
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'frmVerifyError
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.OkButton
        Me.ClientSize = New System.Drawing.Size(368, 216)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.VerifyTextBox)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVerifyError"
        Me.Text = "Errors Found in Verify"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VerifyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
End Class
