<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResults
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResults))
        Me.dgBearing = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.tlbrResults = New System.Windows.Forms.ToolStrip
        Me.btnSaveExcel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.btnPrint = New System.Windows.Forms.ToolStripButton
        Me.tabResults = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.chPile = New C1.Win.C1Chart.C1Chart
        Me.chPall = New C1.Win.C1Chart.C1Chart
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.dgSettl = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.chSettl = New C1.Win.C1Chart.C1Chart
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.dgBearing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlbrResults.SuspendLayout()
        Me.tabResults.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.chPile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chPall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgSettl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chSettl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgBearing
        '
        Me.dgBearing.AllowEditing = False
        Me.dgBearing.AutoClipboard = True
        Me.dgBearing.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.dgBearing.CausesValidation = False
        Me.dgBearing.ColumnInfo = resources.GetString("dgBearing.ColumnInfo")
        Me.dgBearing.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgBearing.ExtendLastCol = True
        Me.dgBearing.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgBearing.Location = New System.Drawing.Point(3, 3)
        Me.dgBearing.Name = "dgBearing"
        Me.dgBearing.Rows.Count = 1
        Me.dgBearing.Rows.DefaultSize = 17
        Me.dgBearing.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.RowRange
        Me.dgBearing.Size = New System.Drawing.Size(400, 559)
        Me.dgBearing.StyleInfo = resources.GetString("dgBearing.StyleInfo")
        Me.dgBearing.TabIndex = 57
        Me.dgBearing.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'tlbrResults
        '
        Me.tlbrResults.AutoSize = False
        Me.tlbrResults.BackColor = System.Drawing.Color.Transparent
        Me.tlbrResults.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlbrResults.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSaveExcel, Me.ToolStripButton1, Me.btnPrint})
        Me.tlbrResults.Location = New System.Drawing.Point(0, 0)
        Me.tlbrResults.Name = "tlbrResults"
        Me.tlbrResults.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tlbrResults.Size = New System.Drawing.Size(942, 31)
        Me.tlbrResults.TabIndex = 60
        '
        'btnSaveExcel
        '
        Me.btnSaveExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSaveExcel.Image = My.Resources.Resources.Excel16
        Me.btnSaveExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSaveExcel.Name = "btnSaveExcel"
        Me.btnSaveExcel.Size = New System.Drawing.Size(23, 28)
        Me.btnSaveExcel.Text = "Export to Excel"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.export
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 28)
        Me.ToolStripButton1.Text = "Export"
        '
        'btnPrint
        '
        Me.btnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(23, 28)
        Me.btnPrint.Text = "Print"
        '
        'tabResults
        '
        Me.tabResults.Controls.Add(Me.TabPage1)
        Me.tabResults.Controls.Add(Me.TabPage2)
        Me.tabResults.Location = New System.Drawing.Point(0, 55)
        Me.tabResults.Name = "tabResults"
        Me.tabResults.SelectedIndex = 0
        Me.tabResults.Size = New System.Drawing.Size(942, 591)
        Me.tabResults.TabIndex = 61
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chPile)
        Me.TabPage1.Controls.Add(Me.chPall)
        Me.TabPage1.Controls.Add(Me.dgBearing)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(934, 565)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bearing & settlement"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chPile
        '
        Me.chPile.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chPile.BackColor = System.Drawing.Color.Transparent
        Me.chPile.ForeColor = System.Drawing.Color.Green
        Me.chPile.Interaction.Enabled = True
        Me.chPile.Interaction.RotateData = "0, 0, 15, 0"
        Me.chPile.Interaction.ScaleData = "1.1, 1.1, 1, 1"
        Me.chPile.Interaction.TranslationData = "0, 0, 0, 0, False"
        Me.chPile.Interaction.ZoomData = "0, 0, 0, 0, False"
        Me.chPile.Location = New System.Drawing.Point(409, 1)
        Me.chPile.Name = "chPile"
        Me.chPile.PropBag = resources.GetString("chPile.PropBag")
        Me.chPile.Size = New System.Drawing.Size(261, 562)
        Me.chPile.TabIndex = 60
        Me.chPile.Tag = ""
        Me.chPile.ToolTip.AutomaticDelay = 50
        Me.chPile.ToolTip.AutoPopDelay = 500
        Me.chPile.ToolTip.Enabled = True
        Me.chPile.ToolTip.InitialDelay = 200
        Me.chPile.ToolTip.ReshowDelay = 10
        '
        'chPall
        '
        Me.chPall.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chPall.BackColor = System.Drawing.Color.Transparent
        Me.chPall.ForeColor = System.Drawing.Color.Green
        Me.chPall.Interaction.Enabled = True
        Me.chPall.Interaction.RotateData = "0, 0, 15, 0"
        Me.chPall.Interaction.ScaleData = "1.1, 1.1, 1, 1"
        Me.chPall.Interaction.TranslationData = "0, 0, 0, 0, False"
        Me.chPall.Interaction.ZoomData = "0, 0, 0, 0, False"
        Me.chPall.Location = New System.Drawing.Point(671, 3)
        Me.chPall.Name = "chPall"
        Me.chPall.PropBag = resources.GetString("chPall.PropBag")
        Me.chPall.Size = New System.Drawing.Size(261, 562)
        Me.chPall.TabIndex = 59
        Me.chPall.Tag = ""
        Me.chPall.ToolTip.AutomaticDelay = 50
        Me.chPall.ToolTip.AutoPopDelay = 500
        Me.chPall.ToolTip.Enabled = True
        Me.chPall.ToolTip.InitialDelay = 200
        Me.chPall.ToolTip.ReshowDelay = 10
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgSettl)
        Me.TabPage2.Controls.Add(Me.chSettl)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(934, 565)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Settlement"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgSettl
        '
        Me.dgSettl.AllowEditing = False
        Me.dgSettl.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Spill
        Me.dgSettl.AutoClipboard = True
        Me.dgSettl.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.dgSettl.CausesValidation = False
        Me.dgSettl.ColumnInfo = resources.GetString("dgSettl.ColumnInfo")
        Me.dgSettl.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgSettl.ExtendLastCol = True
        Me.dgSettl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgSettl.Location = New System.Drawing.Point(3, 3)
        Me.dgSettl.Name = "dgSettl"
        Me.dgSettl.Rows.Count = 5
        Me.dgSettl.Rows.DefaultSize = 17
        Me.dgSettl.Rows.Fixed = 2
        Me.dgSettl.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.RowRange
        Me.dgSettl.Size = New System.Drawing.Size(400, 559)
        Me.dgSettl.StyleInfo = resources.GetString("dgSettl.StyleInfo")
        Me.dgSettl.TabIndex = 62
        Me.dgSettl.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'chSettl
        '
        Me.chSettl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chSettl.BackColor = System.Drawing.Color.Transparent
        Me.chSettl.ForeColor = System.Drawing.Color.Green
        Me.chSettl.Interaction.Enabled = True
        Me.chSettl.Interaction.RotateData = "0, 0, 15, 0"
        Me.chSettl.Interaction.ScaleData = "1.1, 1.1, 1, 1"
        Me.chSettl.Interaction.TranslationData = "0, 0, 0, 0, False"
        Me.chSettl.Interaction.ZoomData = "0, 0, 0, 0, False"
        Me.chSettl.Location = New System.Drawing.Point(401, 3)
        Me.chSettl.Name = "chSettl"
        Me.chSettl.PropBag = resources.GetString("chSettl.PropBag")
        Me.chSettl.Size = New System.Drawing.Size(532, 572)
        Me.chSettl.TabIndex = 63
        Me.chSettl.Tag = ""
        Me.chSettl.ToolTip.AutomaticDelay = 50
        Me.chSettl.ToolTip.AutoPopDelay = 500
        Me.chSettl.ToolTip.Enabled = True
        Me.chSettl.ToolTip.InitialDelay = 200
        Me.chSettl.ToolTip.ReshowDelay = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(541, 13)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "chart allows mouse to ZOOM, TRANSLATE(drag by mouse wheel key pressed), RESET zoo" & _
            "m by dblClick & ROTATE(drag by mouse right key pressed) "
        '
        'frmResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(942, 646)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tabResults)
        Me.Controls.Add(Me.tlbrResults)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(100, 100)
        Me.MaximizeBox = False
        Me.Name = "frmResults"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Pile"
        CType(Me.dgBearing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlbrResults.ResumeLayout(False)
        Me.tlbrResults.PerformLayout()
        Me.tabResults.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.chPile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chPall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgSettl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chSettl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgBearing As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents tlbrResults As System.Windows.Forms.ToolStrip
    Friend WithEvents tabResults As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents chSettl As C1.Win.C1Chart.C1Chart
    Friend WithEvents dgSettl As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnSaveExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents chPall As C1.Win.C1Chart.C1Chart
    Friend WithEvents chPile As C1.Win.C1Chart.C1Chart
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
End Class
