Partial Class frmPile
    Inherits System.Windows.Forms.Form

    Friend WithEvents FirstLabel As System.Windows.Forms.Label
    Friend WithEvents FirstTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents SecondTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ThirdLabel As System.Windows.Forms.Label
    Friend WithEvents FourthLabel As System.Windows.Forms.Label
    Friend WithEvents FirstComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ThirdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FifthLabel As System.Windows.Forms.Label
    Friend WithEvents FourthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SixthLabel As System.Windows.Forms.Label
    Friend WithEvents SecondComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SeventhLabel As System.Windows.Forms.Label
    Friend WithEvents FifthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SixthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SecondCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents FirstTabPage As System.Windows.Forms.TabPage
    Friend WithEvents FirstStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SecondStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ThirdStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ThirdComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SeventhTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EighthLabel As System.Windows.Forms.Label
    Friend WithEvents EighthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NinthLabel As System.Windows.Forms.Label
    Friend WithEvents NinthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TenthLabel As System.Windows.Forms.Label
    Friend WithEvents TenthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EleventhLabel As System.Windows.Forms.Label
    Friend WithEvents EleventhTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TwelfthLabel As System.Windows.Forms.Label
    Friend WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FirstMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThirdMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FourthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FifthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SixthMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
