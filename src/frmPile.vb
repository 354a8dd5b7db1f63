' A form whose designer fields lay out text boxes, combo boxes, check boxes, a soil-layer grid,
' menus, a toolbar and a status strip, each declared WithEvents so handlers can bind with Handles
' clauses. Beside those controls it holds material modulus constants, resource-string properties,
' private accessors that hand back other control fields as they are, and Win32 declarations for
' window device contexts. Two menu handlers do the work shown: one builds a one-page print preview
' from the shared ReportPrinting.ReportState project data plus the status message text, and the
' other checks a culture name, stores it in per-user settings and applies it. The form's own state
' is a defaults flag and the current file name, and Dispose releases the designer component
' container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPile
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because every control field is WithEvents, assigning a new control to one of these fields
    ''' moves any Handles-bound handlers to the new instance and unhooks the old one, so code should
    ''' not swap controls without expecting that.
    ''' </summary>
    Friend WithEvents lblSoilLayers As System.Windows.Forms.Label
    Friend WithEvents txtDia_Bottom As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDia_Top As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbMaterial As System.Windows.Forms.ComboBox
    Friend WithEvents txtShaftUnitWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtShaftEs As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbShaftInstallType As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtGWT As System.Windows.Forms.TextBox
    Friend WithEvents chkBell As System.Windows.Forms.CheckBox
    Friend WithEvents txtBellRatio As System.Windows.Forms.TextBox
    Friend WithEvents chkGWT As System.Windows.Forms.CheckBox
    Friend WithEvents tabWizard As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmbAnalysisMethod As System.Windows.Forms.ComboBox
    Friend WithEvents txtLmin As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtLmax As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtLsteps As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtFSs As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtFSb As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RunToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVerify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSolve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpTopicsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbDrainage As System.Windows.Forms.ComboBox
    Friend WithEvents txtt As System.Windows.Forms.TextBox
    Friend WithEvents chkIsPipe As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chkLimitEnd As System.Windows.Forms.CheckBox
    Friend WithEvents chkLimitSkin As System.Windows.Forms.CheckBox
    Friend WithEvents txtMaximumStructuralCapacity As System.Windows.Forms.TextBox
    Friend WithEvents txtMinimumCapacity As System.Windows.Forms.TextBox
    Friend WithEvents txtMaximumSettlement As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picSoil As System.Windows.Forms.PictureBox
    Friend WithEvents tlbSPT As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSmartSync As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents btnImport_gINT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImportGAEA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImportLogPlot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImportGeoSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnImportExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImportAccess As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCalculate As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnResults As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOptions As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuJobInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSoilLayers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearingCapacityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDeleteSoilLayer As System.Windows.Forms.Button
    Friend WithEvents lnkHelp5 As System.Windows.Forms.Label
    Friend WithEvents imgBell As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OverburdenStressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllOtherParametersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grpClay As System.Windows.Forms.GroupBox
    Friend WithEvents cmbClayType As System.Windows.Forms.ComboBox
    Friend WithEvents txtCoh As System.Windows.Forms.TextBox
    Friend WithEvents txtOCR As System.Windows.Forms.TextBox
    Friend WithEvents lblClayNotes As System.Windows.Forms.Label
    Friend WithEvents cmbCaMethod As System.Windows.Forms.ComboBox
    Friend WithEvents trNc As System.Windows.Forms.TrackBar
    Friend WithEvents lblNc As System.Windows.Forms.Label
    Friend WithEvents grpSand As System.Windows.Forms.GroupBox
    Friend WithEvents lblSandNotes As System.Windows.Forms.Label
    Friend WithEvents btnSkin As System.Windows.Forms.ToolStripButton
    Friend WithEvents lnkSaveLayering As System.Windows.Forms.LinkLabel
    Friend WithEvents LicenseManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The soil-layer grid is a C1FlexGrid from the ComponentOne library rather than a standard
    ''' Windows Forms grid, so its rows, columns and events follow that library's API.
    ''' </summary>
    Friend WithEvents dgSoilLayers As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents hlpClayType As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblFilename As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblUnits As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblTrial As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents hlpClayCa As System.Windows.Forms.Label
    Friend WithEvents hlpClayNc As System.Windows.Forms.Label
    Friend WithEvents hlpEsValues As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramHomePageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TutorialVideosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AppleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SupportContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiveUsFeedbackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PreferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSkin As System.Windows.Forms.ToolStripMenuItem

#Region " Class Level Constants"
    Private Const SrcCopyRop As Integer = 13369376
    ''' <summary>
    ''' These lowercase strings keep one spelling for the soil and install keywords, so any
    ''' comparison against them must use the same case unless the comparison ignores case.
    ''' </summary>
    Private Const FINE As String = "fine"
    Private Const COARSE As String = "coarse"
    Private Const CON_CENTRIFUGAL As String = "centrifugal"
    ' Pile modulus (kPa) set with the material: concrete, timber, steel.
    Private Const I_1800 As Single = 25000000
    ''' <summary>
    ''' In GPa the three moduli read 25, 10 and 200, since 1 GPa is 1,000,000 kPa, and each of these
    ''' round values is stored exactly in a Single.
    ''' </summary>
    Private Const I_1699R1 As Single = 10000000
    Private Const I_1699R2 As Single = 200000000
    ''' <summary>
    ''' The default holds only a file name with no folder, so where it resolves depends on the path
    ''' it is later combined with or the working directory.
    ''' </summary>
    Private Const DefaultDBAccessFileName As String = "Demo.pip"

    ''' <summary>
    ''' Each read calls the string lookup again with id 185 rather than caching the result, so the
    ''' text returned follows whatever the lookup yields at that moment.
    ''' </summary>
    Private ReadOnly Property ResStr_185() As String
        Get
            Return StringTable.StringLookup.GetString(185)
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as ResStr_185, reading id 187 on every access.
    ''' </summary>
    Private ReadOnly Property ResStr_187() As String
        Get
            Return StringTable.StringLookup.GetString(187)
        End Get
    End Property

    ''' <summary>
    ''' Spare soil grid columns that f_LoadFromFile restores.
    ''' </summary>
    Private Enum vsfV2Columns
        ''' <summary>
        ''' The values are set explicitly, so adding or reordering members doesn't shift them; Fix,
        ''' Fictitious and isStone stay 16, 17 and 18.
        ''' </summary>
        Fix = 16
        Fictitious = 17
        isStone = 18
    End Enum
#End Region

#Region " Control Accessors"
    ''' <summary>
    ''' Each accessor returns its control field directly, with no check or copy, so a caller gets
    ''' the same live control the form uses and sees Nothing if the field hasn't been assigned.
    ''' </summary>
    Private Function GetPileGrid() As C1.Win.C1FlexGrid.C1FlexGrid
        Return PileGrid
    End Function

    Private Function GetPictureBox() As System.Windows.Forms.PictureBox
        Return PictureBox
    End Function

    Private Function GetStatusTimeLabel() As System.Windows.Forms.ToolStripStatusLabel
        Return StatusTimeLabel
    End Function

    Private Function GetStatusMessageLabel() As System.Windows.Forms.ToolStripStatusLabel
        Return StatusMessageLabel
    End Function

    Private Function GetPileComboBox() As System.Windows.Forms.ComboBox
        Return PileComboBox
    End Function

    Private Function GetPileNameBox() As System.Windows.Forms.TextBox
        Return PileNameBox
    End Function

    Private Function GetPileValueBox() As System.Windows.Forms.TextBox
        Return PileValueBox
    End Function

    Private Function GetPileSelector() As System.Windows.Forms.ComboBox
        Return PileSelector
    End Function

    Private Function GetTypeSelector() As System.Windows.Forms.ComboBox
        Return TypeSelector
    End Function

    Private Function GetLevelTrackBar() As System.Windows.Forms.TrackBar
        Return LevelTrackBar
    End Function

    Private Function GetLevelLabel() As System.Windows.Forms.Label
        Return LevelLabel
    End Function

    Private Function GetCountLabel() As System.Windows.Forms.Label
        Return CountLabel
    End Function

    Private Function GetInfoLabel() As System.Windows.Forms.Label
        Return InfoLabel
    End Function

    Private Function GetGroupBox1() As System.Windows.Forms.GroupBox
        Return GroupBox1
    End Function

    Private Function GetPileGroup() As System.Windows.Forms.GroupBox
        Return PileGroup
    End Function

    Private Function GetHelpLink() As System.Windows.Forms.LinkLabel
        Return HelpLink
    End Function

    Private Function GetLabel7() As System.Windows.Forms.Label
        Return Label7
    End Function
#End Region

#Region " Class Level Variables"
    '1/8/2010 - class level variables
    Private _defaultsApplied As Boolean
    ''' <summary>
    ''' Starting as an empty string rather than Nothing lets string comparisons and concatenations
    ''' on it run before any file name is set.
    ''' </summary>
    Private _currentFileName As String = ""
#End Region

#Region " Win API Functions "
    ''' <summary>
    ''' Auto picks the ANSI or Unicode entry point for the platform; the nine parameters follow
    ''' BitBlt's order of destination DC, x, y, width, height, source DC, source x, source y and
    ''' raster operation, and the Win32 nonzero success result arrives as True.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" Alias "BitBlt" (ByVal p0 As System.IntPtr, ByVal p1 As Integer, ByVal p2 As Integer, ByVal p3 As Integer, ByVal p4 As Integer, ByVal p5 As System.IntPtr, ByVal p6 As Integer, ByVal p7 As Integer, ByVal p8 As Integer) As Boolean
    ''' <summary>
    ''' Under the Win32 contract every DC obtained here must be handed back through ReleaseDC with
    ''' the same window handle, or the device context stays held.
    ''' </summary>
    Public Declare Function GetWindowDC Lib "user32" (ByVal hwnd As IntPtr) As IntPtr
    Public Declare Function ReleaseDC Lib "user32" (ByVal hwnd As IntPtr, ByVal hdc As IntPtr) As Integer
#End Region

    ''' <summary>
    ''' InitializeComponent creates and wires the designer controls, so any code that touches a
    ''' control in the constructor has to come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Bound by the Handles clause to FifthMenuItem2, so it runs only on that item's Click; the
    ''' preview dialog drives the PrintPage handler itself.
    ''' </summary>
    Private Sub OnPrintClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FifthMenuItem2.Click
        Dim document As New System.Drawing.Printing.PrintDocument
        ' The lambda reads the job code, job title and status message text when the page is
        ' rendered, not when the handler is added, so the preview shows their values at that
        ' moment; the page number passed is always 1.
        AddHandler document.PrintPage, Sub(s As Object, pe As System.Drawing.Printing.PrintPageEventArgs) _
            ReportPrinting.ReportState.DrawReportPage("", ReportPrinting.ReportState.SettingsAppName, _
            ReportPrinting.ReportState.CurrentProject.JobCode, ReportPrinting.ReportState.CurrentProject.JobTitle, "", _
            Me.GetStatusMessageLabel().Text, 1, pe)
        ' PrintPage leaves HasMorePages at its default of False, so each preview render stops
        ' after this single page.
        Dim preview As New PrintPreviewDialog
        preview.Document = document
        ' ShowDialog is modal, so the handler returns only after the user closes the preview.
        preview.ShowDialog()
    End Sub

    Private Sub OnSetLanguageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsMenuItem.Click
        ' The prompt is prefilled with the current thread culture's name, so pressing OK unchanged
        ' re-saves and re-applies that culture.
        Dim cultureName As String = InputBox("Culture name (for example en-US):", ReportPrinting.ReportState.SettingsAppName, _
            Threading.Thread.CurrentThread.CurrentCulture.Name)
        ' InputBox returns an empty string both on Cancel and on an empty entry, and either case
        ' leaves the setting untouched.
        If cultureName = "" Then Exit Sub
        Try
            ' An unknown name throws here, before it is saved.
            cultureName = New Globalization.CultureInfo(cultureName).Name
            ' The value saved is the normalized Name from CultureInfo, so an entry such as en-us
            ' is stored as en-US; SaveSetting writes it per user under the app name, section
            ' SOFTWARE and key CULTUREINFO.
            SaveSetting(ReportPrinting.ReportState.SettingsAppName, "SOFTWARE", "CULTUREINFO", cultureName)
            ' The setting is saved before ApplyCulture runs, so if applying throws, the saved
            ' value stays in place and the message box still reports the error.
            ReportPrinting.ReportState.ApplyCulture()
        Catch ex As Exception
            ' This catch covers the culture constructor, SaveSetting and ApplyCulture alike,
            ' showing only the exception message as information and letting the form carry on.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only when disposing is True, that is, from an
            ' explicit Dispose call and not from finalization, and only if the designer created a
            ' container.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Placing the base call in Finally makes the form's own cleanup run even when
            ' disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
