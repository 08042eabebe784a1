Imports System.IO
Imports System.Net


Public NotInheritable Class frmGioiThieu
    ''' <summary>
    ''' Set by DownloadFile after every attempt: True on success, False on any exception. Callers
    ''' read it right after each call, so it only reflects the most recent download.
    ''' </summary>
    Private downloadOk As Boolean

#Region "Load thông tin"
    ''' <summary>
    ''' Fills the About box from assembly metadata. The window title falls back to the assembly name
    ''' without its extension when the Title attribute is empty.
    ''' </summary>
    Private Sub frmGioiThieu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        ' Version is joined as Major.Minor.Build.Revision, e.g. 1.2.0.5. CheckUpdate builds the
        ' same string to compare against the server's first line.
        Dim captionversion As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & _
                 My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        Me.LabelVersion.Text = "Version: " & captionversion
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub
#End Region

#Region "Liên kết"
    ''' <summary>
    ''' Process.Start on an address hands it to the system's default handler, normally the browser.
    ''' </summary>
    Private Sub Website_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Website.LinkClicked
        System.Diagnostics.Process.Start("http://www.software.example/")
    End Sub
#End Region

#Region "chức năng"

    ''' <summary>
    ''' Downloads a text manifest, compares its first line to the running version and, if the user
    ''' agrees, fetches the updater and new executable. It then starts AutoUpdate.exe and exits this
    ''' application.
    ''' </summary>
    Private Sub CheckUpdate()
        Dim client As New ClsDuLieu
        ' Nothing is downloaded when ClsDuLieu reports no connection.
        If client.IsConnectionAvailable = False Then
            MsgBox("Không thể kết nối với hệ thống máy chủ Valdetia sales. Vui lòng kiểm tra lại")
        Else
            Call DownloadFile("https://software.example/Update/Valdetia_sales/Client/ClientCheckUpdate.txt", _
            Application.StartupPath & "\ClientCheckUpdate.txt")
            ' DownloadFile has already shown the error box on failure, so this only stops.
            If Not downloadOk Then Exit Sub
            ' Guards ReadAllLines and the fileUpdate(0) index against a missing or empty manifest.
            If Not File.Exists(Application.StartupPath & "\ClientCheckUpdate.txt") OrElse File.ReadAllText(Application.StartupPath & "\ClientCheckUpdate.txt") = "" Then Exit Sub
            Dim fileUpdate As String() = File.ReadAllLines(Application.StartupPath & "\ClientCheckUpdate.txt")
            Dim captionversion As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & _
                 My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
            If fileUpdate(0) <> captionversion Then
                If MsgBoxResult.Yes = MsgBox("Phiên bản mới đã tìm thấy, bạn muốn cập nhật không?", MsgBoxStyle.YesNo) Then
                    Call DownloadFile("https://software.example/Update/Valdetia_sales/Client/AutoUpdate.exe", _
                    Application.StartupPath & "\AutoUpdate.exe")
                    If Not downloadOk Then Exit Sub
                    Call DownloadFile("https://software.example/Update/Valdetia_sales/Client/Import.xlsx", _
                    Application.StartupPath & "\Import.xlsx")
                    ' The temp folder is created first so the download below has an existing
                    ' folder to write into.
                    System.IO.Directory.CreateDirectory(Application.StartupPath & "\temp")
                    ' The executable comes from a server folder named by the manifest's version
                    ' line.
                    Call DownloadFile("https://software.example/Update/Valdetia_sales/Client/" & fileUpdate(0) & "/Valdetia sales.exe", _
                    Application.StartupPath & "\temp\Valdetia sales.exe")
                    If Not downloadOk Then Exit Sub
                    ' dongformlogin is set before the external program starts. Application.Exit
                    ' then closes this process so the launched program runs on its own.
                    dongformlogin = True
                    Process.Start(Application.StartupPath & "\AutoUpdate.exe")
                    Application.Exit()
                End If
            Else
                MsgBox("Không tìm thấy bản cập nhật mới")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads the same manifest, using the second line as a flag for a database-structure update.
    ''' The first line still names the server folder to download from.
    ''' </summary>
    Private Sub UpdateDatabase()
        Dim client As New ClsDuLieu
        If client.IsConnectionAvailable = False Then
            MsgBox("Không thể kết nối với hệ thống máy chủ Valdetia sales. Vui lòng kiểm tra lại")
        Else
            Call DownloadFile("https://software.example/Update/Valdetia_sales/Client/ClientCheckUpdate.txt", _
            Application.StartupPath & "\ClientCheckUpdate.txt")
            If Not downloadOk Then Exit Sub
            If Not File.Exists(Application.StartupPath & "\ClientCheckUpdate.txt") OrElse File.ReadAllText(Application.StartupPath & "\ClientCheckUpdate.txt") = "" Then Exit Sub
            Dim fileUpdate As String() = File.ReadAllLines(Application.StartupPath & "\ClientCheckUpdate.txt")
            ' The manifest needs at least two lines here. Only a second line equal to 1 offers the
            ' download; any other value reports that there is no structure update.
            If fileUpdate(1) = 1 Then
                If MsgBoxResult.Yes = MsgBox("Bạn muốn cập nhật cấu trúc cơ sở dữ liệu không?", MsgBoxStyle.YesNo) Then
                    Call DownloadFile("https://software.example/Update/Valdetia_sales/Client/" & fileUpdate(0) & "/Update_Database.exe", _
                    Application.StartupPath & "\Update_Database.exe")
                    If Not downloadOk Then Exit Sub
                    dongformlogin = True
                    Process.Start(Application.StartupPath & "\Update_Database.exe")
                    Application.Exit()
                End If
            Else
                MsgBox("Phiên bản này không có bản cập nhật cấu trúc cơ sở dữ liệu")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs synchronously on the UI thread, so the form is unresponsive until the transfer ends. An
    ''' existing file at pathlocal is overwritten.
    ''' </summary>
    Private Sub DownloadFile(ByVal pathhost As String, ByVal pathlocal As String)
        Me.Cursor = Cursors.WaitCursor ' let the user know we're doing something
        ' Lets the message loop repaint so the wait cursor shows before the blocking download
        ' starts.
        Application.DoEvents() ' make sure the hourglass displays

        Try

            Dim wb As New WebClient() ' create the object
            wb.DownloadFile(pathhost, pathlocal) ' do the copy
            downloadOk = True

        Catch x As Exception ' oops... something failed
            ' The cursor is reset before the modal error box so it doesn't stay busy while the box
            ' is open.
            downloadOk = False

            Me.Cursor = Cursors.Default ' don't want them spinning forever

            ' tell them what happened, something like "Invalid host name"
            MessageBox.Show(x.Message, "Download Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

        ' Reached on both success and failure paths, since the exception is caught above.
        Me.Cursor = Cursors.Default ' restore default cursor

    End Sub
#End Region

#Region "Xử lý"

    ''' <summary>
    ''' Starts the version check and possible program update.
    ''' </summary>
    Private Sub cmdChekUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdChekUpdate.Click
        Call CheckUpdate()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts the database-structure update check.
    ''' </summary>
    Private Sub cmdCapnhatCauTruc_Click(sender As Object, e As EventArgs) Handles cmdCapnhatCauTruc.Click
        Call UpdateDatabase()
    End Sub
#End Region

End Class
