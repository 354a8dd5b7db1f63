' Test helpers: start the program the way it starts itself, and answer the modal windows a job opens.
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Ui

    ''' <summary>
    ''' Each window's Load saves a setting, and Mono's registry writes it out from a timer 3 s later. When the runner
    ''' unloads the test domain while Mono's timer thread still sorts a new timer, the abort becomes an unhandled
    ''' exception and the unload hangs; so the unload first waits until those timers are done.
    ''' </summary>
    Sub New()
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() Threading.Thread.Sleep(3500)
    End Sub

    ''' <summary>
    ''' Builds the main window through the program's own start (MyApplication.OnCreateMainForm) and shows it.
    ''' The window is never closed: closing it ends the process, as the program wants.
    ''' </summary>
    Friend Function StartProgram() As RalmeZa.frmPile
        Dim app As New RalmeZa.My.MyApplication
        Dim hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        GetType(RalmeZa.My.MyApplication).GetMethod("OnCreateMainForm", hidden).Invoke(app, Nothing)
        Dim main As RalmeZa.frmPile = CType(GetType(RalmeZa.My.MyApplication).GetProperty("MainForm", hidden).GetValue(app), RalmeZa.frmPile)
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>
    ''' A main window of its own for one test, shown so that its Load handler runs.
    ''' </summary>
    Friend Function NewWindow() As RalmeZa.frmPile
        Dim main As New RalmeZa.frmPile
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>
    ''' Types text into a cell of the grid the way a user does: edit the cell, then leave it.
    ''' </summary>
    Friend Sub Type(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal row As Integer, ByVal col As Integer, ByVal text As String)
        Dim view As DataGridView = grid.Controls.OfType(Of DataGridView)().First()
        view.CurrentCell = view.Rows(row).Cells(col)
        view.BeginEdit(True)
        view.EditingControl.Text = text
        view.NotifyCurrentCellDirty(True)
        view.EndEdit()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs the job while a timer hands each modal window that opens, in turn, to the next handler.
    ''' </summary>
    Friend Sub WithDialogs(ByVal job As Action, ByVal ParamArray handlers As Action(Of Form)())
        ' Windows already open (an outer dialog among them) are not the job's.
        Dim seen As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim nextHandler As Integer = 0
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.Modal AndAlso f.Visible AndAlso Not seen.Contains(f) Then
                                           seen.Add(f)
                                           nextHandler += 1
                                           ' A window no handler expects is closed, and the count below fails.
                                           ' The timer rests while a handler runs, which may open windows of its own.
                                           timer.Stop()
                                           If nextHandler > handlers.Length Then f.Close() Else handlers(nextHandler - 1)(f)
                                           timer.Start()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            job()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Assert.Equal(handlers.Length, nextHandler)
    End Sub

    ''' <summary>
    ''' Clicks the button with this text on the window (a message box's Yes, No, OK or Cancel).
    ''' </summary>
    Friend Function Press(ByVal text As String) As Action(Of Form)
        Return Sub(f As Form)
                   Dim b As Button = FindAll(Of Button)(f).First(Function(x) x.Text.Replace("&", "") = text)
                   b.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Hands the text of a message box to the reader, then presses its first button.
    ''' </summary>
    Friend Function Read(ByVal reader As Action(Of String)) As Action(Of Form)
        Return Sub(f As Form)
                   reader(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                   FindAll(Of Button)(f).First().PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Answers a file dialog with this path (Cancel when it is Nothing).
    ''' </summary>
    Friend Function ChooseFile(ByVal path As String) As Action(Of Form)
        Return Sub(f As Form)
                   If path Is Nothing Then Press("Cancel")(f) : Return
                   FindAll(Of ComboBox)(f).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   FindAll(Of Button)(f).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
               End Sub
    End Function

    Friend Function FindAll(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(CType(c, T))
            found.AddRange(FindAll(Of T)(c))
        Next
        Return found
    End Function
End Module
