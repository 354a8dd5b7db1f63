Partial Class frmPile
    Inherits System.Windows.Forms.Form

    Friend WithEvents helpTopicsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents aboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents newMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents openMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents saveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents saveAsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents exportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents printMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents exitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents drainageComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label19 As System.Windows.Forms.Label
    Friend WithEvents ttTextBox As System.Windows.Forms.TextBox
    Friend WithEvents isPipeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents limitSkinCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents maxStructuralCapacityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents minCapacityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label20 As System.Windows.Forms.Label
    Friend WithEvents maxSettlementTextBox As System.Windows.Forms.TextBox
    Friend WithEvents tabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents label23 As System.Windows.Forms.Label
    Friend WithEvents label28 As System.Windows.Forms.Label
    Friend WithEvents label27 As System.Windows.Forms.Label
    Friend WithEvents label29 As System.Windows.Forms.Label
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents viewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents tabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents tabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents tabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents label39 As System.Windows.Forms.Label
End Class
