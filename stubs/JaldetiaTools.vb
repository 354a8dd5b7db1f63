' Stand-in for the maker's support library JaldetiaTools (job info, dialogs, export) and its licence check, which always refuses.
Imports System.Collections.Generic
Imports System.IO

Namespace JaldetiaTools

    Public Class Project

        Public Enum enProjectTypes
            Pile
        End Enum

        Public Enum enExportObject
            Grid
            Chart
        End Enum

        Public Structure stExportOption
            Public _Control As Control
            Public Caption As String
        End Structure

        Public Class Borehole
            Public Name As String
            Public X, Y, Z, Depth, Level As Double
        End Class

        ' The job details, in the order the info form shows them.
        Private Shared ReadOnly InfoFields() As String = {"JobTitle", "JobCode", "Client", "Address", "Testhole",
            "CalculatedBy", "CheckedBy", "Remarks", "CompanyName", "CompanyLogoPath"}

        Public Property JobTitle As String = ""
        Public Property JobCode As String = ""
        Public Property Client As String = ""
        Public Property Address As String = ""
        Public Property Testhole As String = ""
        Public Property CalculatedBy As String = ""
        Public Property CheckedBy As String = ""
        Public Property Remarks As String = ""
        Public Property CompanyName As String = ""
        Public Property CompanyLogoPath As String = ""
        Public Property Type As enProjectTypes = enProjectTypes.Pile
        Public Property ForceLicenseDeactivation As Boolean = False
        Public ReadOnly Boreholes As New List(Of Borehole)
        Public ReadOnly About As New ProjectAbout
        Public ReadOnly Export As New ProjectExport
        Public ReadOnly Security As New ProjectSecurity

        Public Sub New(ByVal b As Boolean)
        End Sub

        Public Sub AddBorehole(ByVal name As String, ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal depth As Double, ByVal level As Double)
            Boreholes.Add(New Borehole With {.Name = name, .X = x, .Y = y, .Z = z, .Depth = depth, .Level = level})
        End Sub

        ' Saves the job it is handed (an object with SaveProject(), called late-bound).
        Public Function Save(ByVal data As Object, ByVal b As Boolean) As Boolean
            Return CBool(data.SaveProject())
        End Function

        ' Returns True when OK stored the fields; Cancel leaves them as they were.
        Public Function EditProjectInfo(ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean, ByVal b4 As Boolean) As Boolean
            Dim f As Form = NewDialog("frmProjectInfo", "Project Information", 460, InfoFields.Length * 28 + 60)
            For i As Integer = 0 To InfoFields.Length - 1
                AddLabel(f, InfoFields(i), 10, 14 + i * 28, 120)
                Dim t As New TextBox With {.Name = "txt" & InfoFields(i), .Location = New Point(135, 10 + i * 28), .Width = 300}
                t.Text = CStr(CallByName(Me, InfoFields(i), CallType.Get))
                f.Controls.Add(t)
            Next
            AddButtons(f, "OK", True)
            Dim ok As Boolean = (f.ShowDialog() = DialogResult.OK)
            If ok Then
                For Each name As String In InfoFields
                    CallByName(Me, name, CallType.Let, f.Controls("txt" & name).Text)
                Next
            End If
            f.Dispose()
            Return ok
        End Function

        Public Sub ShowAbout(ByVal product As String, ByVal version As String, ByVal copyright As String)
            Dim f As Form = NewDialog("frmAbout", "About " & product, 380, 170)
            AddLabel(f, product, 15, 15, 340).Font = New Font(f.Font, FontStyle.Bold)
            AddLabel(f, "Version " & version, 15, 40, 340)
            AddLabel(f, copyright, 15, 65, 340)
            AddLabel(f, About.CompanyName, 15, 90, 340)
            AddButtons(f, "OK", False)
            f.ShowDialog()
            f.Dispose()
        End Sub

        ' Shows the control large in a modal form, then takes it out again; the caller puts it back.
        Public Sub ShowChart(ByVal chart As Control, ByVal b As Boolean)
            Dim f As Form = NewDialog("frmChart", chart.Name, 900, 650)
            f.FormBorderStyle = FormBorderStyle.Sizable
            f.MaximizeBox = True
            Dim oldDock As DockStyle = chart.Dock
            chart.Parent = f
            chart.Dock = DockStyle.Fill
            f.ShowDialog()
            f.Controls.Remove(chart)
            chart.Dock = oldDock
            f.Dispose()
        End Sub

        ' A borderless window that closes itself after two seconds; it does not wait.
        Public Sub ShowSplash(ByVal name As String, ByVal description As String, ByVal version As String, ByVal caption As String)
            Dim f As New Form With {.Name = "frmSplash", .Text = name, .FormBorderStyle = FormBorderStyle.None,
                .StartPosition = FormStartPosition.CenterScreen, .Size = New Size(420, 220), .BackColor = Color.White,
                .ShowInTaskbar = False, .TopMost = True}
            AddLabel(f, name, 20, 20, 380).Font = New Font(f.Font.FontFamily, 14, FontStyle.Bold)
            f.Controls(0).Height = 50
            AddLabel(f, description, 20, 75, 380)
            AddLabel(f, "Version " & version, 20, 100, 380)
            AddLabel(f, caption, 20, 125, 380).Height = 80
            AddHandler f.Paint, Sub(s, e) e.Graphics.DrawRectangle(Pens.Gray, 0, 0, f.Width - 1, f.Height - 1)
            Dim t As New System.Windows.Forms.Timer With {.Interval = 2000}
            AddHandler t.Tick, Sub(s, e)
                                   t.Stop()
                                   t.Dispose()
                                   f.Close()
                               End Sub
            f.Show()
            t.Start()
        End Sub

        ' The update server is played by updates.txt beside the program (else beside Stubs.dll, e.g. under a test runner):
        ' its first line is the newest version.
        Public Sub CheckForUpdates(ByVal app As String, ByVal ver As String)
            Dim updFile As String = Path.Combine(Application.StartupPath, "updates.txt")
            If Not File.Exists(updFile) Then
                updFile = Path.Combine(Path.GetDirectoryName(New Uri(GetType(Project).Assembly.CodeBase).LocalPath), "updates.txt")
            End If
            If Not File.Exists(updFile) Then
                MsgBox("No update information found.", MsgBoxStyle.Exclamation, app)
                Return
            End If
            Dim newest As New Version(File.ReadAllLines(updFile)(0).Trim())
            If New Version(ver) < newest Then
                MsgBox("Version " & ver & " is older than the newest version, " & newest.ToString() & ".", MsgBoxStyle.Information, app)
            Else
                MsgBox("Version " & ver & " is the newest version.", MsgBoxStyle.Information, app)
            End If
        End Sub

        Public Shared Sub Navigate2(ByVal url As String)
            If url = "" Then url = "about:blank"
            Process.Start(New ProcessStartInfo("xdg-open", url) With {.UseShellExecute = False})
        End Sub

        ' Shows the licence state; every key typed is refused and the state stays unlicensed.
        Public Sub ShowLicenseManager(ByVal verified As Boolean, ByVal number As String, ByVal keys As ICollection, ByVal values As ICollection,
                                      ByVal text As String, ByVal app As String, ByVal version As String)
            Dim f As Form = NewDialog("frmLicenseManager", "License Manager - " & app.Replace(vbCrLf, " ").Trim() & " " & version, 480, 330)
            AddLabel(f, If(verified, "Licensed", "Trial version (unlicensed)"), 15, 15, 440).Name = "lblState"
            AddLabel(f, "Hardware code:", 15, 45, 110)
            f.Controls.Add(New TextBox With {.Name = "txtNumber", .Text = number, .ReadOnly = True, .Location = New Point(130, 42), .Width = 200})
            Dim info As String = text
            If keys IsNot Nothing AndAlso keys.Count > 0 Then
                Dim k(keys.Count - 1), v(values.Count - 1) As Object
                keys.CopyTo(k, 0)
                values.CopyTo(v, 0)
                For i As Integer = 0 To k.Length - 1
                    info &= vbCrLf & k(i).ToString() & ": " & v(i).ToString()
                Next
            End If
            f.Controls.Add(New TextBox With {.Name = "txtInfo", .Text = info.Trim(), .ReadOnly = True, .Multiline = True,
                .ScrollBars = ScrollBars.Vertical, .Location = New Point(15, 75), .Size = New Size(440, 110)})
            AddLabel(f, "Licence key:", 15, 200, 110)
            Dim key As New TextBox With {.Name = "txtKey", .Location = New Point(130, 197), .Width = 220}
            f.Controls.Add(key)
            Dim register As New Button With {.Name = "btnRegister", .Text = "Register", .Location = New Point(360, 195)}
            f.Controls.Add(register)
            Dim message As Label = AddLabel(f, "", 15, 228, 440)
            message.Name = "lblMessage"
            message.ForeColor = Color.DarkRed
            message.Height = 40
            AddHandler register.Click, Sub(s, e) message.Text = If(key.Text.Trim() = "", "Please type a licence key.",
                "The key """ & key.Text.Trim() & """ is not valid for this hardware code. The program stays unlicensed.")
            AddButtons(f, "Close", False)
            f.AcceptButton = register
            f.ShowDialog()
            f.Dispose()
        End Sub

        Public Sub ShowDeactivationConfirmation(ByVal number As String, ByVal released As Boolean)
            If released Then
                MsgBox("The licence for hardware code " & number & " has been released.", MsgBoxStyle.Information)
            Else
                MsgBox("The licence for hardware code " & number & " could not be released.", MsgBoxStyle.Exclamation)
            End If
        End Sub

        Friend Shared Function NewDialog(ByVal name As String, ByVal text As String, ByVal w As Integer, ByVal h As Integer) As Form
            Return New Form With {.Name = name, .Text = text, .ClientSize = New Size(w, h), .FormBorderStyle = FormBorderStyle.FixedDialog,
                .StartPosition = FormStartPosition.CenterScreen, .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
        End Function

        Friend Shared Function AddLabel(ByVal f As Form, ByVal text As String, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer) As Label
            Dim l As New Label With {.Text = text, .Location = New Point(x, y), .Width = w, .AutoSize = False}
            f.Controls.Add(l)
            Return l
        End Function

        ' OK (or Close) at the bottom right, and Cancel beside it when asked.
        Friend Shared Sub AddButtons(ByVal f As Form, ByVal okText As String, ByVal withCancel As Boolean)
            Dim ok As New Button With {.Name = "btnOK", .Text = okText, .DialogResult = DialogResult.OK,
                .Location = New Point(f.ClientSize.Width - If(withCancel, 170, 85), f.ClientSize.Height - 35)}
            f.Controls.Add(ok)
            f.AcceptButton = ok
            f.CancelButton = ok
            If withCancel Then
                Dim cancel As New Button With {.Name = "btnCancel", .Text = "Cancel", .DialogResult = DialogResult.Cancel,
                    .Location = New Point(f.ClientSize.Width - 85, f.ClientSize.Height - 35)}
                f.Controls.Add(cancel)
                f.CancelButton = cancel
            End If
        End Sub
    End Class

    Public Class ProjectAbout
        Public Property CompanyName As String = ""
        Public Property CopyRight As String = ""
        Public Property ProductName As String = ""
        Public Property Version As String = ""
    End Class

    Public Class ProjectSecurity
        Public Property LicenseRequiresDongle As Boolean = False

        Public Function _StartupKey(ByVal app As String, ByVal s As String) As Boolean
            Return False
        End Function
    End Class

    ' Grids (TOptions) are written with their SaveExcel, charts (GOptions) as PNG pictures.
    Public Class ProjectExport
        Public ReadOnly TOptions As New List(Of Project.stExportOption)
        Public ReadOnly GOptions As New List(Of Project.stExportOption)

        Public Sub Clear()
            TOptions.Clear()
            GOptions.Clear()
        End Sub

        Public Sub AddExportOption(ByVal control As Control, ByVal caption As String, ByVal kind As Project.enExportObject)
            Dim t As New Project.stExportOption With {._Control = control, .Caption = caption}
            If kind = Project.enExportObject.Grid Then TOptions.Add(t) Else GOptions.Add(t)
        End Sub

        ' Returns True when OK was pressed; each checked option becomes one file named from its caption.
        Public Function ShowExportDialog(ByVal backColor As Color, ByVal b As Boolean) As Boolean
            Dim all As New List(Of Project.stExportOption)(TOptions)
            all.AddRange(GOptions)
            Dim f As Form = Project.NewDialog("frmExport", "Export", 420, 260)
            f.BackColor = backColor
            Dim checks As New CheckedListBox With {.Name = "lstOptions", .Location = New Point(15, 15), .Size = New Size(390, 160), .CheckOnClick = True}
            For Each o As Project.stExportOption In all
                checks.Items.Add(o.Caption, True)
            Next
            f.Controls.Add(checks)
            Project.AddLabel(f, "Folder:", 15, 194, 50)
            Dim folder As New TextBox With {.Name = "txtFolder", .Location = New Point(70, 190), .Width = 295,
                .Text = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)}
            f.Controls.Add(folder)
            Dim browse As New Button With {.Name = "btnBrowse", .Text = "...", .Location = New Point(370, 189), .Width = 35}
            AddHandler browse.Click, Sub(s, e)
                                         Using d As New FolderBrowserDialog With {.SelectedPath = folder.Text}
                                             If d.ShowDialog(f) = DialogResult.OK Then folder.Text = d.SelectedPath
                                         End Using
                                     End Sub
            f.Controls.Add(browse)
            Project.AddButtons(f, "Export", True)
            Dim ok As Boolean = (f.ShowDialog() = DialogResult.OK)
            If ok Then
                Directory.CreateDirectory(folder.Text)
                Dim failed As String = ""
                For i As Integer = 0 To all.Count - 1
                    If Not checks.GetItemChecked(i) Then Continue For
                    Dim o As Project.stExportOption = all(i)
                    Dim name As String = o.Caption
                    For Each c As Char In Path.GetInvalidFileNameChars()
                        name = name.Replace(c, "_"c)
                    Next
                    Try
                        If i < TOptions.Count Then
                            CObj(o._Control).SaveExcel(Path.Combine(folder.Text, name & ".xls"), o.Caption, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)
                        Else
                            Using bmp As New Bitmap(Math.Max(1, o._Control.Width), Math.Max(1, o._Control.Height))
                                o._Control.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
                                bmp.Save(Path.Combine(folder.Text, name & ".png"), Imaging.ImageFormat.Png)
                            End Using
                        End If
                    Catch ex As Exception
                        failed &= vbCrLf & o.Caption & ": " & ex.Message
                    End Try
                Next
                If failed <> "" Then MsgBox("Some items could not be exported:" & failed, MsgBoxStyle.Exclamation)
            End If
            f.Dispose()
            Return ok
        End Function
    End Class

End Namespace

Namespace JaldetiaTools.CommonCode

    ' The licence store: nothing here is ever licensed.
    Public Module LicenseStore

        ' A hardware code from this machine: the first eight bytes of the SHA-1 of machine and user name, in hex.
        Public Function GetLicenseNumber(ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean, ByVal b4 As Boolean) As String
            Dim data() As Byte = System.Text.Encoding.UTF8.GetBytes(Environment.MachineName & "|" & Environment.UserName)
            Dim hash() As Byte
            Using sha As New System.Security.Cryptography.SHA1Managed
                hash = sha.ComputeHash(data)
            End Using
            Dim s As String = BitConverter.ToString(hash, 0, 8).Replace("-", "")
            Return s.Substring(0, 4) & "-" & s.Substring(4, 4) & "-" & s.Substring(8, 4) & "-" & s.Substring(12, 4)
        End Function

        Public Function VerifyLicense() As Boolean
            Return False
        End Function

        Public Function HasDongle() As Boolean
            Return False
        End Function

        Public Function HasReleasePwd() As Boolean
            Return False
        End Function

        Public Function HasAdditionalInfo() As Boolean
            Return False
        End Function

        Public Function GetRemainingTrialDays() As Integer
            Return 0
        End Function

        Public Function GetLicenseUser() As String
            Return ""
        End Function

        Public Function GetDongleReleaseCode() As String
            Return ""
        End Function

        Public Function GetAdditionalInfo1() As String
            Return ""
        End Function

        Public Function GetAdditionalInfo2() As String
            Return ""
        End Function

        Public Function ReleaseDongle() As Boolean
            Return False
        End Function

        Public Function GetCryptInstance() As System.Collections.SortedList
            Return New System.Collections.SortedList
        End Function
    End Module

End Namespace
