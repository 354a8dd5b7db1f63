Partial Class frmPile
    Inherits System.Windows.Forms.Form

    Friend WithEvents soilPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents sptToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents newButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents openButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents saveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents smartSyncSplitButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents importGIntMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents importGaeaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents importLogPlotMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents importGeoSystemMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents importExcelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents importAccessMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents exportButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents resultsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents optionsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents printButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents helpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents jobInfoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents soilLayersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bearingCapacityMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents label9 As System.Windows.Forms.Label
    Friend WithEvents label10 As System.Windows.Forms.Label
    Friend WithEvents label16 As System.Windows.Forms.Label
    Friend WithEvents deleteSoilLayerButton As System.Windows.Forms.Button
    Friend WithEvents helpLink5Label As System.Windows.Forms.Label
    Friend WithEvents label24 As System.Windows.Forms.Label
    Friend WithEvents label25 As System.Windows.Forms.Label
    Friend WithEvents bellImageLabel As System.Windows.Forms.Label
    Friend WithEvents toolSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents overburdenStressMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents allOtherParametersMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents clayGroupBox As System.Windows.Forms.GroupBox
End Class
