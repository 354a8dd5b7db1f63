Partial Class frmPile
    Inherits System.Windows.Forms.Form

    Friend WithEvents clayTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label26 As System.Windows.Forms.Label
    Friend WithEvents cohTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label30 As System.Windows.Forms.Label
    Friend WithEvents ocrTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label31 As System.Windows.Forms.Label
    Friend WithEvents clayNotesLabel As System.Windows.Forms.Label
    Friend WithEvents label32 As System.Windows.Forms.Label
    Friend WithEvents caMethodComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label33 As System.Windows.Forms.Label
    Friend WithEvents label34 As System.Windows.Forms.Label
    Friend WithEvents ncTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents levelLabel As System.Windows.Forms.Label
    Friend WithEvents sandGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents infoLabel As System.Windows.Forms.Label
    Friend WithEvents label38 As System.Windows.Forms.Label
    Friend WithEvents label42 As System.Windows.Forms.Label
    Friend WithEvents label35 As System.Windows.Forms.Label
    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents imageList1 As System.Windows.Forms.ImageList
    Friend WithEvents skinButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents saveLayeringLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents licenseManagerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents soilLayersGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents clayTypeHelpLabel As System.Windows.Forms.Label
    Friend WithEvents statusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents filenameStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents unitsStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents trialStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents toolbarLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents clayCaHelpLabel As System.Windows.Forms.Label
    Friend WithEvents hintLabel As System.Windows.Forms.Label
    Friend WithEvents esValuesHelpLink As System.Windows.Forms.LinkLabel
    Friend WithEvents toolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents extraMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
