<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOtherParams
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOtherParams))
        Me.chNq = New C1.Win.C1Chart.C1Chart()
        Me.chNc = New C1.Win.C1Chart.C1Chart()
        Me.chCa = New C1.Win.C1Chart.C1Chart()
        Me.chKsTanFI = New C1.Win.C1Chart.C1Chart()
        Me.Label29 = New System.Windows.Forms.Label()
        CType(Me.chNq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chNc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chCa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chKsTanFI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chNq
        '
        Me.chNq.BackColor = System.Drawing.Color.Transparent
        Me.chNq.ForeColor = System.Drawing.Color.Green
        Me.chNq.Interaction.Enabled = True
        Me.chNq.Interaction.RotateData = CType(resources.GetObject("chNq.Interaction.RotateData"), C1.Win.C1Chart.RotateData)
        Me.chNq.Interaction.ScaleData = CType(resources.GetObject("chNq.Interaction.ScaleData"), C1.Win.C1Chart.ScaleData)
        Me.chNq.Interaction.TranslationData = CType(resources.GetObject("chNq.Interaction.TranslationData"), C1.Win.C1Chart.TranslationData)
        Me.chNq.Interaction.ZoomData = CType(resources.GetObject("chNq.Interaction.ZoomData"), C1.Win.C1Chart.ZoomData)
        Me.chNq.Location = New System.Drawing.Point(2, 32)
        Me.chNq.Name = "chNq"
        Me.chNq.PropBag = resources.GetString("chNq.PropBag")
        Me.chNq.Size = New System.Drawing.Size(234, 635)
        Me.chNq.TabIndex = 59
        Me.chNq.Tag = ""
        Me.chNq.ToolTip.AutomaticDelay = 50
        Me.chNq.ToolTip.AutoPopDelay = 500
        Me.chNq.ToolTip.Enabled = True
        Me.chNq.ToolTip.InitialDelay = 200
        Me.chNq.ToolTip.ReshowDelay = 10
        '
        'chNc
        '
        Me.chNc.BackColor = System.Drawing.Color.Transparent
        Me.chNc.ForeColor = System.Drawing.Color.Green
        Me.chNc.Interaction.Enabled = True
        Me.chNc.Interaction.RotateData = CType(resources.GetObject("chNc.Interaction.RotateData"), C1.Win.C1Chart.RotateData)
        Me.chNc.Interaction.ScaleData = CType(resources.GetObject("chNc.Interaction.ScaleData"), C1.Win.C1Chart.ScaleData)
        Me.chNc.Interaction.TranslationData = CType(resources.GetObject("chNc.Interaction.TranslationData"), C1.Win.C1Chart.TranslationData)
        Me.chNc.Interaction.ZoomData = CType(resources.GetObject("chNc.Interaction.ZoomData"), C1.Win.C1Chart.ZoomData)
        Me.chNc.Location = New System.Drawing.Point(236, 32)
        Me.chNc.Name = "chNc"
        Me.chNc.PropBag = resources.GetString("chNc.PropBag")
        Me.chNc.Size = New System.Drawing.Size(234, 635)
        Me.chNc.TabIndex = 60
        Me.chNc.Tag = ""
        Me.chNc.ToolTip.AutomaticDelay = 50
        Me.chNc.ToolTip.AutoPopDelay = 500
        Me.chNc.ToolTip.Enabled = True
        Me.chNc.ToolTip.InitialDelay = 200
        Me.chNc.ToolTip.ReshowDelay = 10
        '
        'chCa
        '
        Me.chCa.BackColor = System.Drawing.Color.Transparent
        Me.chCa.ForeColor = System.Drawing.Color.Green
        Me.chCa.Interaction.Enabled = True
        Me.chCa.Interaction.RotateData = CType(resources.GetObject("chCa.Interaction.RotateData"), C1.Win.C1Chart.RotateData)
        Me.chCa.Interaction.ScaleData = CType(resources.GetObject("chCa.Interaction.ScaleData"), C1.Win.C1Chart.ScaleData)
        Me.chCa.Interaction.TranslationData = CType(resources.GetObject("chCa.Interaction.TranslationData"), C1.Win.C1Chart.TranslationData)
        Me.chCa.Interaction.ZoomData = CType(resources.GetObject("chCa.Interaction.ZoomData"), C1.Win.C1Chart.ZoomData)
        Me.chCa.Location = New System.Drawing.Point(470, 32)
        Me.chCa.Name = "chCa"
        Me.chCa.PropBag = resources.GetString("chCa.PropBag")
        Me.chCa.Size = New System.Drawing.Size(234, 635)
        Me.chCa.TabIndex = 61
        Me.chCa.Tag = ""
        Me.chCa.ToolTip.AutomaticDelay = 50
        Me.chCa.ToolTip.AutoPopDelay = 500
        Me.chCa.ToolTip.Enabled = True
        Me.chCa.ToolTip.InitialDelay = 200
        Me.chCa.ToolTip.ReshowDelay = 10
        '
        'chKsTanFI
        '
        Me.chKsTanFI.BackColor = System.Drawing.Color.Transparent
        Me.chKsTanFI.ForeColor = System.Drawing.Color.Green
        Me.chKsTanFI.Interaction.Enabled = True
        Me.chKsTanFI.Interaction.RotateData = CType(resources.GetObject("chKsTanFI.Interaction.RotateData"), C1.Win.C1Chart.RotateData)
        Me.chKsTanFI.Interaction.ScaleData = CType(resources.GetObject("chKsTanFI.Interaction.ScaleData"), C1.Win.C1Chart.ScaleData)
        Me.chKsTanFI.Interaction.TranslationData = CType(resources.GetObject("chKsTanFI.Interaction.TranslationData"), C1.Win.C1Chart.TranslationData)
        Me.chKsTanFI.Interaction.ZoomData = CType(resources.GetObject("chKsTanFI.Interaction.ZoomData"), C1.Win.C1Chart.ZoomData)
        Me.chKsTanFI.Location = New System.Drawing.Point(704, 32)
        Me.chKsTanFI.Name = "chKsTanFI"
        Me.chKsTanFI.PropBag = resources.GetString("chKsTanFI.PropBag")
        Me.chKsTanFI.Size = New System.Drawing.Size(234, 635)
        Me.chKsTanFI.TabIndex = 62
        Me.chKsTanFI.Tag = ""
        Me.chKsTanFI.ToolTip.AutomaticDelay = 50
        Me.chKsTanFI.ToolTip.AutoPopDelay = 500
        Me.chKsTanFI.ToolTip.Enabled = True
        Me.chKsTanFI.ToolTip.InitialDelay = 200
        Me.chKsTanFI.ToolTip.ReshowDelay = 10
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.ForeColor = System.Drawing.Color.Gray
        Me.Label29.Location = New System.Drawing.Point(-1, 7)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(752, 13)
        Me.Label29.TabIndex = 63
        Me.Label29.Text = "Distributions de probabilités des caractéristiques géotechniques avec corrélation " & _
            "spatiale"
        '
        'frmOtherParams
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(942, 666)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.chKsTanFI)
        Me.Controls.Add(Me.chCa)
        Me.Controls.Add(Me.chNc)
        Me.Controls.Add(Me.chNq)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(50, 50)
        Me.MaximizeBox = False
        Me.Name = "frmOtherParams"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Distributions stochastiques des paramètres géotechniques avec autocorrélation sp" & _
            "atiale"
        CType(Me.chNq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chNc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chCa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chKsTanFI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chNq As C1.Win.C1Chart.C1Chart
    Friend WithEvents chNc As C1.Win.C1Chart.C1Chart
    Friend WithEvents chCa As C1.Win.C1Chart.C1Chart
    Friend WithEvents chKsTanFI As C1.Win.C1Chart.C1Chart
    Friend WithEvents Label29 As System.Windows.Forms.Label
End Class
