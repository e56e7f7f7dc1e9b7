Imports System.Linq

''' <summary>
''' Lays out the program's folder, settings and device folder for a test, and drives the forms on
''' the test's thread as a user would.
''' </summary>
Public Module TestSupport

    Public Const PcPrompt As String = "Please Click On The Browse Button To Select A Directory On The PC"
    Public Const DevicePrompt As String = "Please Click On The Browse Button To Select A Directory On The Device"

    Public ReadOnly Property ProgramFolder As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    ''' <summary>
    ''' A new state: no settings, pairs 2-7 unset, no last sync, and a new empty device folder, whose
    ''' path it returns.
    ''' </summary>
    Public Function NewDevice() As String
        Try
            DeleteSetting("RSSYNC")
        Catch ex As ArgumentException
        End Try
        For Each after As String In Directory.GetFiles(ProgramFolder, "*After.txt")
            File.WriteAllText(after, "")
        Next
        For i As Integer = 1 To 5
            KeepFolder("PCDir" & i & ".txt", PcPrompt)
            KeepFolder("SPDir" & i & ".txt", DevicePrompt)
        Next
        File.WriteAllText(Path.Combine(ProgramFolder, "WWW.txt"), "")
        File.WriteAllText(Path.Combine(ProgramFolder, "WWWINDFiles.txt"), "")
        KeepFolder("WWWINDPCPath.txt", PcPrompt)
        KeepFolder("WWWINDDevicePath.txt", DevicePrompt)
        ' As at a new start, the form for pairs 2-6 is made anew and writes its settings.
        frmDirectories.DefInstance = Nothing
        Environment.SetEnvironmentVariable("GALDARO_REGISTRY_DIR", TempFolder())
        Dim device As String = TempFolder()
        Environment.SetEnvironmentVariable("GALDARO_DEVICE_DIR", device)
        Return device
    End Function

    Public Function TempFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "galdaro-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Writes a folder into one of the program's files, as the program keeps it.
    ''' </summary>
    Public Sub KeepFolder(ByVal fileName As String, ByVal folder As String)
        File.WriteAllText(Path.Combine(ProgramFolder, fileName), Chr(34) & folder & Chr(34) & vbCrLf)
    End Sub

    Public Function ProgramFile(ByVal fileName As String) As String
        Return File.ReadAllText(Path.Combine(ProgramFolder, fileName))
    End Function

    Public Sub WriteFile(ByVal folder As String, ByVal relative As String, ByVal text As String)
        Dim full As String = Path.Combine(folder, relative)
        Directory.CreateDirectory(Path.GetDirectoryName(full))
        File.WriteAllText(full, text)
    End Sub

    ''' <summary>
    ''' Starts the main window as the program does, and lets it load.
    ''' </summary>
    Public Function StartMainWindow() As Form1
        Dim main As New Form1
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Public Function LogOf(ByVal main As Form1) As String
        Return String.Join(vbLf, main.List1.Items.Cast(Of ListViewItem).Select(Function(item) item.Text))
    End Function

    ''' <summary>
    ''' Pumps the window messages until done says so, or fails after the seconds.
    ''' </summary>
    Public Sub WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until done()
            If Now > deadline Then Throw New TimeoutException("waited " & seconds & " s")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Runs start, which opens a modal window; once it is up, drive runs with it and must close it.
    ''' A failure in drive closes the window and is thrown here.
    ''' </summary>
    Public Sub WithModal(ByVal start As Action, ByVal drive As Action(Of Form))
        Dim failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim modal As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                If modal Is Nothing Then Return
                timer.Stop()
                Try
                    drive(modal)
                Catch ex As Exception
                    failure = ex
                    modal.Close()
                End Try
            End Sub
        timer.Start()
        start()
        timer.Dispose()
        If failure IsNot Nothing Then Throw New Exception("while the window was open", failure)
    End Sub

    ''' <summary>
    ''' The text of a message box that start shows, which the box is closed on.
    ''' </summary>
    Public Function MessageShownBy(ByVal start As Action) As String
        Dim message As String = Nothing
        WithModal(start, Sub(box)
                             message = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)
                             box.Close()
                         End Sub)
        Return message
    End Function

    ''' <summary>
    ''' A double-click on the control, as the mouse gives it.
    ''' </summary>
    Public Sub DoubleClick(ByVal target As Control)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' A web server on this machine's loopback, port 80, serving each page at its path; others get 404.
    ''' </summary>
    Public Function Serve(ByVal pages As Dictionary(Of String, String)) As Net.HttpListener
        Dim listener As New Net.HttpListener
        listener.Prefixes.Add("http://localhost:80/")
        listener.Start()
        Dim answer As AsyncCallback = Nothing
        answer = Sub(result)
                     Dim context As Net.HttpListenerContext
                     Try
                         context = listener.EndGetContext(result)
                     Catch ex As Exception
                         Return
                     End Try
                     listener.BeginGetContext(answer, Nothing)
                     Dim body As String = Nothing
                     If pages.TryGetValue(context.Request.Url.AbsolutePath, body) Then
                         Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(body)
                         context.Response.OutputStream.Write(bytes, 0, bytes.Length)
                     Else
                         context.Response.StatusCode = 404
                     End If
                     context.Response.Close()
                 End Sub
        listener.BeginGetContext(answer, Nothing)
        Return listener
    End Function

End Module
