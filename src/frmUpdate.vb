''' <summary>
''' A Windows CE update form that downloads an executable over HTTP into a fixed folder and then
''' launches it. Form_Load reads the service address from the INI file next to the program, asks the
''' web service for the update base URL, and calls StartUpdate to send an asynchronous request.
''' ResponseReceived and OnDataRead run on callback threads and write 64 KB blocks to disk. They
''' pass progress, completion and failure back to the UI thread through Invoke, sharing pbVal,
''' maxVal and m_Status with those handlers. AllDone rewrites the INI file when the service reports
''' a different URL and then starts the downloaded program, while DownloadFailed only shows the
''' stored message.
''' </summary>
Public Class frmUpdate

    Private intEWS As Integer
    ''' <summary>
    ''' Form size captured before any repositioning; ResizeForm always centres using this size
    ''' rather than the current one.
    ''' </summary>
    Private realSize As System.Drawing.Size

    Private m_req As System.Net.HttpWebRequest
    Private m_resp As System.Net.HttpWebResponse
    Private m_fs As System.IO.FileStream
    ''' <summary>
    ''' Allocated with upper bound DataBlockSize, so it holds 65537 bytes, while each read asks for
    ''' at most 65536.
    ''' </summary>
    Private dataBuffer As Byte()
    Const DataBlockSize As Integer = 65536

    ''' <summary>
    ''' Written by the callback threads just before they invoke DownloadFailed, which displays it.
    ''' </summary>
    Private m_Status As String
    Dim strWSUrl As String
    Private UpdateUrl As String
    Private UpdateFileUrl As String
    ''' <summary>
    ''' Running total of bytes written, added to off the UI thread and read by UpdateProgressValue;
    ''' reset to 0 when the download ends or fails.
    ''' </summary>
    Dim pbVal As Integer
    Dim maxVal As Integer
    Dim strIniPath As String
    Private FenbedorWS As EWS.Service
#Region " Shell Execute API Declarations "

    ''' <summary>
    ''' Fields follow the order of the native SHELLEXECUTEINFO structure, with strings and handles
    ''' held as IntPtr.
    ''' </summary>
    Public Class SHELLEXECUTEEX
        Public cbSize As System.UInt32
        Public fMask As System.UInt32
        Public hwnd As System.IntPtr
        Public lpVerb As System.IntPtr
        Public lpFile As System.IntPtr
        Public lpParameters As System.IntPtr
        Public lpDirectory As System.IntPtr
        Public nShow As Integer
        Public hInstApp As System.IntPtr
        Public lpIDList As System.IntPtr
        Public lpClass As System.IntPtr
        Public hkeyClass As System.IntPtr
        Public dwHotKey As System.UInt32
        Public hIcon As System.IntPtr
        Public hProcess As System.IntPtr
    End Class

#End Region

#Region " Window Management API Declarations "

    ''' <summary>
    ''' Index passed to GetWindowLong/SetWindowLong to read or write the window style bits.
    ''' </summary>
    Public Const GWL_STYLE As Integer = (-16)
    Public Const GWL_EXSTYLE As Integer = (-20)
    Public Const GWL_USERDATA As Integer = (-21)
    Public Const GWL_ID As Integer = (-12)

    Public Const WS_BORDER As Integer = &H800000
    ''' <summary>
    ''' OR'd into the style by ResizeForm so the window always shows a caption bar.
    ''' </summary>
    Public Const WS_CAPTION As Integer = &HC00000

#End Region


#Region " Windows API Functions "

    ''' <summary>
    ''' coredll is the Windows CE system library that exports these functions.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("coredll", EntryPoint:="ShellExecuteEx")> _
    Public Shared Function ShellExecute(ByVal ex As SHELLEXECUTEEX) As Integer
    End Function
    <System.Runtime.InteropServices.DllImport("coredll")> _
    Public Shared Function LocalAlloc(ByVal flags As Integer, ByVal size As Integer) As IntPtr
    End Function
    <System.Runtime.InteropServices.DllImport("coredll")> _
    Public Shared Sub LocalFree(ByVal ptr As IntPtr)
    End Sub


    ''' <summary>
    ''' Paired with Me.Capture in ResizeForm to obtain this form's native window handle.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("coredll")> _
    Public Shared Function GetCapture() As IntPtr
    End Function


    <System.Runtime.InteropServices.DllImport("coredll")> _
    Public Shared Function MoveWindow(ByVal hWnd As IntPtr, _
                           ByVal x As Integer, _
                           ByVal y As Integer, _
                           ByVal Width As Integer, _
                           ByVal Height As Integer, _
                           ByVal Repaint As Boolean) As IntPtr
    End Function


    <System.Runtime.InteropServices.DllImport("coredll")> _
    Public Shared Function GetWindowLong( _
                    ByVal hWnd As IntPtr, ByVal nItem As Integer) As Integer
    End Function


    <System.Runtime.InteropServices.DllImport("coredll")> _
    Public Shared Sub SetWindowLong(ByVal hWnd As IntPtr, _
                  ByVal nItem As Integer, ByVal nValue As Integer)
    End Sub

#End Region

    Shared Sub Main()

        Application.Run(New frmUpdate())

    End Sub

    ''' <summary>
    ''' Called through Invoke from OnDataRead; DoEvents lets the bar repaint while the download
    ''' continues.
    ''' </summary>
    Public Sub UpdateProgressValue(ByVal sender As Object, ByVal e As EventArgs)
        pbProgress.Value = pbVal
        Application.DoEvents()
    End Sub

    Public Sub SetProgressMax(ByVal sender As Object, ByVal e As EventArgs)
        pbProgress.Maximum = maxVal
        Application.DoEvents()
    End Sub


    ''' <summary>
    ''' realSize must be captured before ResizeForm runs, because ResizeForm positions the window
    ''' using it.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        realSize = Me.Size
        strIniPath = GetCurrentDirectory() & "\EBI.ini"
        ResizeForm()

        If Not System.IO.File.Exists(GetCurrentDirectory() & "\EBI.ini") Then
            MsgBox("ini dosya bulunamadı!")
            Application.Exit()
            Exit Sub
        End If

        Try
            Dim getpath As System.IO.StreamReader
            Dim strPath As String
            getpath = System.IO.File.OpenText(GetCurrentDirectory() & "\EBI.ini")

            While getpath.Peek >= 0
                strPath = getpath.ReadLine
                ' Expects lines written as "URL1 = value", the format AllDone writes, so the value
                ' starts at character 8 after the 7-character prefix "URL1 = ". If several URL1
                ' lines exist, the last one wins.
                If Mid(strPath, 1, 4) = "URL1" Then
                    strWSUrl = Mid(strPath, 8)
                End If
            End While
            getpath.Close()

            FenbedorWS = New EWS.Service
            FenbedorWS.Url = strWSUrl
            ' Any failure creating the service or fetching the URL exits the application before a
            ' download starts.
            UpdateUrl = FenbedorWS.GetUpdateUrl
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "URL:" & strWSUrl)
            Application.Exit()
            Exit Sub
        End Try

        ' Appended directly to UpdateUrl with no separator, so the base URL must end with a slash.
        ' The same name is used for the local file.
        UpdateFileUrl = "FENBEDOR.exe"

        StartUpdate()

    End Sub

    Private Function ShowMessageBox(ByVal msg As String) As DialogResult
        Return ShowMessageBox(msg, "", MessageBoxButtons.OK)
    End Function

    Private Function ShowMessageBox(ByVal msg As String, ByVal caption As String) As DialogResult

        Return ShowMessageBox(msg, caption, MessageBoxButtons.OK)
    End Function


    Private Function ShowMessageBox(ByVal msg As String, ByVal caption As String, ByVal buttons As MessageBoxButtons) As DialogResult


        Dim result As DialogResult = MessageBox.Show(msg, caption, buttons, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)

        ' This is a workaround for a CF.NET BUG: if the msgbox has an OK button the form isn't draw at
        ' the right position!
        ResizeForm()

        Return result

    End Function

    ''' <summary>
    ''' With a 240x294 working area whose top is 26 and a 200x200 form, the window moves to left 20
    ''' and top (94/2)+26 = 73.
    ''' </summary>
    Private Sub ResizeForm()

        Dim newLeft As Integer = (Screen.PrimaryScreen.WorkingArea.Width - realSize.Width) / 2
        Dim newTop As Integer = ((Screen.PrimaryScreen.WorkingArea.Height - realSize.Height) / 2) + Screen.PrimaryScreen.WorkingArea.Top

        ' While this form holds mouse capture, GetCapture returns its window handle.
        Me.Capture = True
        Dim mainWindow As IntPtr = GetCapture()
        Me.Capture = False

        SetWindowLong(mainWindow, GWL_STYLE, GetWindowLong(mainWindow, GWL_STYLE) Or WS_CAPTION)
        MoveWindow(mainWindow, newLeft, newTop, realSize.Width, realSize.Height, True)

    End Sub

    Private Sub frmUpdate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        ResizeForm()
    End Sub

    ''' <summary>
    ''' Directory of the first module of the running assembly, so the INI file is looked up beside
    ''' the executable.
    ''' </summary>
    Private Function GetCurrentDirectory() As String
        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)
    End Function

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        StartUpdate()
    End Sub
    Private Sub AllDone(ByVal sender As Object, ByVal e As EventArgs)

        Cursor.Current = Cursors.Default
        Dim value As String = ""

        Try

            value = FenbedorWS.IniFileOku
            ' IniFileOku returns a pipe-separated string; zero-based fields 3 and 4 become URL1
            ' and URL2. The file is rewritten only when field 3 differs from the current URL.
            If strWSUrl <> value.Split("|").GetValue(3) Then

                Dim stream As System.IO.StreamWriter
                stream = System.IO.File.CreateText(strIniPath)
                stream.WriteLine("URL1 = " & value.Split("|").GetValue(3))
                stream.WriteLine("URL2 = " & value.Split("|").GetValue(4))
                stream.Close()


            End If

        Catch ex As Exception
            ' A failure here is only shown; the program is still launched below.
            MsgBox(ex.Message)
        End Try


        ' Hiding the form and pumping messages before the launch keeps this form from being drawn
        ' over the new program.
        Me.Hide()
        Application.DoEvents()

        Start_FENBEDOR_MOBIL()

        Me.Close()
    End Sub

    Private Sub DownloadFailed(ByVal sender As Object, ByVal e As EventArgs)
        Cursor.Current = Cursors.Default
        MsgBox(m_Status)
    End Sub

    Private Sub Start_FENBEDOR_MOBIL()

        Dim newProcess As New System.Diagnostics.Process
        With newProcess.StartInfo
            ' Same folder and file name that ResponseReceived writes the download to.
            .FileName = "\BACKUP\FENBEDOR\FENBEDOR.exe"
            .UseShellExecute = True
            .Verb = "open"
        End With
        newProcess.Start()
    End Sub

    Private Sub StartUpdate()

        m_req = DirectCast(System.Net.WebRequest.Create(UpdateUrl & UpdateFileUrl), System.Net.HttpWebRequest)
        ' Returns at once; ResponseReceived runs later on a callback thread.
        m_req.BeginGetResponse(New AsyncCallback(AddressOf ResponseReceived), Nothing)
        Cursor.Current = Cursors.WaitCursor

    End Sub
    ''' <summary>
    ''' On a WebException it closes any error response, stores the message and reports through
    ''' DownloadFailed, but only while the form still exists.
    ''' </summary>
    Public Sub ResponseReceived(ByVal res As System.IAsyncResult)

        Try
            m_resp = DirectCast(m_req.EndGetResponse(res), System.Net.HttpWebResponse)
        Catch exc As System.Net.WebException
            If exc.Response IsNot Nothing Then exc.Response.Close()
            m_Status = exc.Message
            If Not Me.IsDisposed Then Me.Invoke(New EventHandler(AddressOf DownloadFailed))
            Exit Sub
        End Try
        dataBuffer = New Byte(DataBlockSize) {}
        ' ContentLength sets the progress bar's maximum, so the bar fills as pbVal approaches the
        ' downloaded size.
        maxVal = CInt(m_resp.ContentLength)
        pbProgress.Invoke(New EventHandler(AddressOf SetProgressMax))
        ' FileMode.Create truncates any existing copy, so a failed download leaves a partial file
        ' behind.
        m_fs = New System.IO.FileStream("\BACKUP\FENBEDOR\" & UpdateFileUrl, IO.FileMode.Create)

        ' Each completed read begins the next one in OnDataRead, so only one read is outstanding
        ' at a time.
        m_resp.GetResponseStream().BeginRead(dataBuffer, 0, DataBlockSize, New AsyncCallback(AddressOf OnDataRead), Me)

    End Sub

    Public Sub OnDataRead(ByVal res As IAsyncResult)
        Try
            ' EndRead returns 0 at the end of the stream; the zero-length write and progress
            ' update in that pass change nothing.
            Dim nRead As Integer = m_resp.GetResponseStream.EndRead(res)
            m_fs.Write(dataBuffer, 0, nRead)
            pbVal = pbVal + nRead
            pbProgress.Invoke(New EventHandler(AddressOf UpdateProgressValue))
            If nRead > 0 Then
                m_resp.GetResponseStream.BeginRead(dataBuffer, 0, DataBlockSize, New AsyncCallback(AddressOf OnDataRead), Me)
            Else
                m_fs.Close()
                m_fs = Nothing
                m_resp.Close()

                Me.Invoke(New EventHandler(AddressOf AllDone))
                ' Invoke waits for AllDone to finish, so this reset runs only after the launch and
                ' close have been requested.
                pbVal = 0
            End If
        Catch exc As Exception
            ' On any error the response and file are closed and the counter is reset, so a later
            ' StartUpdate begins from zero.
            m_resp.Close()
            Try
                If m_fs IsNot Nothing Then m_fs.Close()
            Catch
            End Try
            m_fs = Nothing
            pbVal = 0
            m_Status = exc.Message
            If Not Me.IsDisposed Then Me.Invoke(New EventHandler(AddressOf DownloadFailed))
        End Try
    End Sub

    ''' <summary>
    ''' Cancel closes the form and starts whatever copy of the program is already in the target
    ''' folder.
    ''' </summary>
    Private Sub btnIptal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIptal.Click
        Me.Close()
        Start_FENBEDOR_MOBIL()
    End Sub

End Class
