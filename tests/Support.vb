' Test support: starts the SQL Server and e-invoice stand-ins when they are not listening yet, creates a new
' test database from src/Database, connects the program to it the way frmMain.Ketnoidulieu does, and
' answers the message boxes the forms show (each answered box's text is kept in Messages).
Imports System.IO
Imports System.Net.Sockets

Public Module Support
    ' TEST_DB and TEST_SQL_PORT let several test runs share this machine.
    Public ReadOnly TestDb As String = If(Environment.GetEnvironmentVariable("TEST_DB"), "qlbh_test")
    Public ReadOnly SqlPort As Integer = CInt(If(Environment.GetEnvironmentVariable("TEST_SQL_PORT"), "1433"))
    Public ReadOnly Server As String = If(SqlPort = 1433, "127.0.0.1", "127.0.0.1," & SqlPort)
    Public Const SqlUser As String = "sa"
    Public Const SqlPass As String = "Sa123456"
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Private ready As Boolean
    Private ReadOnly started As New List(Of Process)
    Private WithEvents boxTimer As Timer

    Public ReadOnly Property Root As String
        Get
            Return Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(Support).Assembly.Location), "..", "..", "..", ".."))
        End Get
    End Property

    ' A click on a grid row: focuses it and raises the view's RowClick as the table does.
    Public Sub ClickRow(view As DevExpress.XtraGrid.Views.Grid.GridView, row As Integer)
        view.FocusedRowHandle = row
        Dim ev = CType(GetType(DevExpress.XtraGrid.Views.Grid.GridView).GetField("RowClickEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(view), [Delegate])
        If ev IsNot Nothing Then ev.DynamicInvoke(view, New DevExpress.XtraGrid.Views.Grid.RowClickEventArgs(New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0), row, Nothing))
        Application.DoEvents()
    End Sub

    ' Connects the program to a new test database (once per run).
    Public Sub Init()
        ' Report viewers left open by an earlier test would be taken for the next test's viewer.
        For Each v In Application.OpenForms.OfType(Of frmIn)().ToList()
            v.Close()
        Next
        If ready Then Return
        If Not Listening(SqlPort) Then StartProcess("dotnet", Q(Path.Combine(Root, "stubs", "SqlServer", "bin", "Debug", "net10.0", "SqlServer.dll")) & " --port " & SqlPort, SqlPort)
        If Not Listening(8090) Then StartProcess("mono", Q(Path.Combine(Root, "stubs", "EInvoice", "bin", "Debug", "net48", "EInvoice.exe")) & " 8090 hddt hddt123", 8090)
        Dim scripts = Directory.GetFiles(Path.Combine(Root, "src", "Database"), "*.sql").OrderBy(Function(f) f).Select(Function(f) Q(f))
        Dim create = Process.Start(New ProcessStartInfo("dotnet", Q(Path.Combine(Root, "stubs", "SqlServer", "bin", "Debug", "net10.0", "SqlServer.dll")) &
            " --create " & TestDb & " --user " & SqlUser & " --password " & SqlPass & " " & String.Join(" ", scripts)) With {.UseShellExecute = False})
        create.WaitForExit()
        If create.ExitCode <> 0 Then Throw New Exception("creating the test database failed")
        servername = Server : databasename = TestDb : taikhoankn = SqlUser : matkhaukn = SqlPass
        If Not New ClsDuLieu().CheckConnect(servername, databasename, taikhoankn, matkhaukn) Then Throw New Exception("no connection")
        Call New ClsDuLieu().LoadConfig()
        ready = True
    End Sub

    Private Function Q(s As String) As String
        Return """" & s & """"
    End Function

    Private Sub StartProcess(file As String, args As String, port As Integer)
        Dim p = Process.Start(New ProcessStartInfo(file, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        p.BeginOutputReadLine()
        started.Add(p)
        For i = 1 To 100
            If Listening(port) Then Return
            Threading.Thread.Sleep(200)
        Next
        Throw New Exception(file & " " & args & " did not start")
    End Sub

    ' Ends the stand-ins this run started.
    Public Sub StopStandIns()
        For Each p In started
            If Not p.HasExited Then p.Kill()
        Next
    End Sub

    Private Function Listening(port As Integer) As Boolean
        Try
            Using c As New TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    ' The program's own default instance of a form (My.Forms.X in the program), the one its menu handlers open
    ' and its forms use to reach each other.
    Public Function DefaultForm(Of T As Form)() As T
        Dim forms = GetType(ClsDuLieu).Assembly.GetType("My.MyProject").GetProperty("Forms", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(GetType(T).Name).GetValue(forms), T)
    End Function

    ' Reads one value through the program's own data class.
    Public Function Scalar(sql As String) As Object
        Using r = New ClsDuLieu().ExeCuteReader(sql)
            If r.Read() Then Return r.GetValue(0)
            Return Nothing
        End Using
    End Function

    ' The first value of a query as a number; no row or NULL is 0.
    Public Function Num(sql As String) As Double
        Dim v = Scalar(sql)
        Return If(v Is Nothing OrElse IsDBNull(v), 0, CDbl(v))
    End Function

    ' Runs one statement with its values as parameters @p0, @p1, ...
    Public Sub Exec(sql As String, ParamArray values As Object())
        Using cn = New ClsDuLieu().GetConnect()
            cn.Open()
            Using cm As New SqlCommand(sql, cn)
                For i = 0 To values.Length - 1
                    cm.Parameters.AddWithValue("@p" & i, values(i))
                Next
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' What a report laid out on its pages: each printed item's page, text and place (hundredths of an inch).
    Public Function LaidOut(rp As Object) As List(Of (Page As Integer, Text As String, Bounds As RectangleF))
        Dim items As New List(Of (Page As Integer, Text As String, Bounds As RectangleF))
        Dim pages = CType(GetType(DevExpress.XtraReports.UI.XtraReport).GetProperty("Pages", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(rp), IList)
        For n = 0 To pages.Count - 1
            For Each it In CType(pages(n).GetType().GetField("Items").GetValue(pages(n)), IEnumerable)
                items.Add((n, CStr(it.GetType().GetField("Text").GetValue(it)), CType(it.GetType().GetField("Bounds").GetValue(it), RectangleF)))
            Next
        Next
        Return items
    End Function

    ' The texts a report laid out on its pages, each followed by "|".
    Public Function ReportText(rp As Object) As String
        Return String.Concat(LaidOut(rp).Select(Function(i) i.Text & "|"))
    End Function

    ' Lets the message boxes that the next actions show be answered: queued answers first, else Yes/OK.
    Public Sub AnswerBoxes(ParamArray answers As DialogResult())
        For Each a In answers
            Support.Answers.Enqueue(a)
        Next
        If boxTimer Is Nothing Then boxTimer = New Timer With {.Interval = 100}
        boxTimer.Start()
    End Sub

    Private Sub boxTimer_Tick(sender As Object, e As EventArgs) Handles boxTimer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name <> "MessageBoxForm" OrElse Not f.Visible Then Continue For
            Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Messages.Add(If(field Is Nothing, f.Text, CStr(field.GetValue(f))))
            Dim want = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
            Dim buttons = AllControls(f).OfType(Of Button)().ToList()
            Dim b = buttons.FirstOrDefault(Function(x) x.Text.Replace("&", "") = want.ToString())
            If b Is Nothing Then b = buttons.FirstOrDefault(Function(x) x.Text.Replace("&", "") = "OK" OrElse x.Text.Replace("&", "") = "Yes")
            If b Is Nothing Then b = buttons.FirstOrDefault()
            If b IsNot Nothing Then b.PerformClick() Else f.Close()
        Next
    End Sub

    Private Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ' Runs action on the modal form of type T once it shows and has loaded (ShowDialog blocks the caller;
    ' a Load that pumps messages must not be entered half-way).
    Public Sub WhenShown(Of T As Form)(action As Action(Of T))
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                If f Is Nothing OrElse New Diagnostics.StackTrace().GetFrames().Any(Function(fr) fr.GetMethod()?.Name = "OnLoad") Then Return
                                tm.Stop() : tm.Dispose()
                                Application.DoEvents()
                                action(f)
                            End Sub
        tm.Start()
    End Sub

    ' Shows a form and lets it finish loading.
    Public Function Open(Of T As Form)(f As T) As T
        AnswerBoxes()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ' Clicks the item with this caption in the popup menu shown now (as a drop-down button shows it).
    Public Sub PickFromMenu(menu As DevExpress.XtraBars.PopupMenu, caption As String)
        Dim shown = CType(GetType(DevExpress.XtraBars.PopupMenu).GetField("_menu", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(menu), ContextMenuStrip)
        Assert.True(shown IsNot Nothing AndAlso shown.Visible, "the menu is not shown")
        shown.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = caption).PerformClick()
        Application.DoEvents()
    End Sub

    ' Picks the file in the form's open-file dialog as soon as it shows, by typing its name and pressing Open.
    Public Sub AnswerFileDialog(dialog As FileDialog, path As String)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim open = CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button)
                               If open Is Nothing OrElse Not open.Visible Then Return
                               t.Stop()
                               CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = path
                               open.PerformClick()
                           End Sub
        t.Start()
    End Sub
End Module
