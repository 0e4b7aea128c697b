Imports System.Collections.Generic
Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread, answers the dialogs they open and gives each test
''' its own copy of the sample install folder.
''' </summary>
Module Ui
    Private uiThread As Thread
    Private host As Form
    Private ReadOnly answers As New Queue(Of DialogResult)
    Private ReadOnly onOpen As New Dictionary(Of Type, Action(Of Form))
    ''' <summary>The texts of the message boxes closed so far.</summary>
    Public ReadOnly Messages As New List(Of String)
    Public Install As String
    Private failure As Exception

    Private Sub Start()
        Environment.SetEnvironmentVariable("MONO_BROWSER_ENGINE", "webkit")
        Dim ready As New ManualResetEvent(False)
        uiThread = New Thread(Sub()
                                  OpenDisplay()
                                  host = New Form()
                                  Dim handle = host.Handle
                                  Dim watch As New System.Windows.Forms.Timer With {.Interval = 50}
                                  AddHandler watch.Tick, AddressOf Answer
                                  watch.Start()
                                  ready.Set()
                                  Application.Run()
                              End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        If Not ready.WaitOne(TimeSpan.FromMinutes(1)) Then Throw New Exception("The forms' thread did not start.")
    End Sub

    ''' <summary>
    ''' Connects Mono's X11 driver to the display before the first form. Now and then its first
    ''' connection fails, and a failed one would break every form of the run, so it tries again.
    ''' </summary>
    Private Sub OpenDisplay()
        Dim driver = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetMethod("GetInstance", BindingFlags.Public Or BindingFlags.Static)
        For attempt = 1 To 10
            Try
                driver.Invoke(Nothing, Nothing)
                Return
            Catch ex As TargetInvocationException When attempt < 10
                Thread.Sleep(100)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Closes each message box with the next queued answer (OK when none is queued) and hands
    ''' each form that a test waits for to its action.
    ''' </summary>
    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each form As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            If form.GetType().Name = "MessageBoxForm" AndAlso form.Visible AndAlso form.DialogResult = DialogResult.None Then
                Messages.Add(CStr(form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)))
                form.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
            ElseIf form.Visible AndAlso onOpen.ContainsKey(form.GetType()) Then
                Dim act = onOpen(form.GetType())
                onOpen.Remove(form.GetType())
                Dim shown = form
                ' Run outside this tick, so that message boxes the action opens are answered too.
                host.BeginInvoke(New MethodInvoker(Sub()
                                                       Try
                                                           act(shown)
                                                       Catch ex As Exception
                                                           ' Reported by Run once the dialog has closed.
                                                           failure = ex
                                                           shown.Close()
                                                       End Try
                                                   End Sub))
            End If
        Next
    End Sub

    ''' <summary>Runs body on the UI thread, on a fresh copy of the sample install folder.</summary>
    Public Sub Run(ByVal body As Action)
        If uiThread Is Nothing Then Start()
        Install = Path.Combine(Path.GetTempPath(), "brilanor-" & Guid.NewGuid().ToString("N")) & "/"
        CopyFolder(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/sample"), Install)
        Messages.Clear()
        answers.Clear()
        onOpen.Clear()
        failure = Nothing
        host.Invoke(New MethodInvoker(Sub()
                                          Try
                                              Environment.CurrentDirectory = Install
                                              Global.prjBrilanor.My.MySettings.Default("InstallFolder") = Install
                                              ' No update server listens here unless a test starts one.
                                              Global.prjBrilanor.My.MySettings.Default("UpdateAddress") = "http://127.0.0.1:9/"
                                              body()
                                          Catch ex As Exception
                                              If failure Is Nothing Then failure = ex
                                          Finally
                                              For Each form As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                                                  If form IsNot host Then form.Dispose()
                                              Next
                                          End Try
                                      End Sub))
        If failure IsNot Nothing Then Throw New Exception(failure.ToString())
    End Sub

    Private Sub CopyFolder(ByVal source As String, ByVal target As String)
        Directory.CreateDirectory(target)
        For Each file In Directory.GetFiles(source)
            ' Images are kept as base64 text in the repository.
            If file.EndsWith(".base64") Then
                System.IO.File.WriteAllBytes(Path.Combine(target, Path.GetFileNameWithoutExtension(file)), Convert.FromBase64String(System.IO.File.ReadAllText(file)))
            Else
                System.IO.File.Copy(file, Path.Combine(target, Path.GetFileName(file)))
            End If
        Next
        For Each d In Directory.GetDirectories(source)
            CopyFolder(d, Path.Combine(target, Path.GetFileName(d)))
        Next
    End Sub

    ''' <summary>Queues the answers for the next message boxes.</summary>
    Public Sub Reply(ByVal ParamArray results As DialogResult())
        For Each r In results
            answers.Enqueue(r)
        Next
    End Sub

    ''' <summary>Runs act on the next form of type T once it shows (for modal dialogs).</summary>
    Public Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        onOpen(GetType(T)) = Sub(shown) act(CType(shown, T))
    End Sub

    ''' <summary>Calls a form's private event handler, as its control would.</summary>
    Public Sub Raise(ByVal target As Object, ByVal handler As String, ByVal e As EventArgs)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {target, e})
    End Sub

    ''' <summary>
    ''' Puts first on PATH an xdg-open that writes each file or address it is asked to open as a
    ''' line of the returned file.
    ''' </summary>
    Public Function RecordOpener() As String
        Dim bin = Install & "bin/"
        Directory.CreateDirectory(bin)
        File.WriteAllText(bin & "xdg-open", "#!/bin/sh" & vbLf & "echo ""$1"" >> " & bin & "opened" & vbLf)
        Process.Start("chmod", "+x " & bin & "xdg-open").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return bin & "opened"
    End Function

    ''' <summary>The lines of a file that another process writes, once it has count of them.</summary>
    Public Function LinesOf(ByVal file As String, ByVal count As Integer) As String()
        Dim until = DateTime.Now.AddSeconds(10)
        Do While DateTime.Now < until
            If System.IO.File.Exists(file) AndAlso System.IO.File.ReadAllLines(file).Length >= count Then Exit Do
            Pump()
        Loop
        Return System.IO.File.ReadAllLines(file)
    End Function

    ''' <summary>Lets pending window messages and timers run.</summary>
    Public Sub Pump(Optional ByVal milliseconds As Integer = 100)
        Dim until = DateTime.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While DateTime.Now < until
    End Sub

    Public ReadOnly Property Forms As Global.prjBrilanor.My.MyProject.MyForms
        Get
            Return Global.prjBrilanor.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Shows the catalog.</summary>
    Public Function OpenCatalog() As frmCatalog
        Dim catalog = Forms.frmCatalog
        catalog.Show()
        Return catalog
    End Function

    ''' <summary>Clicks the button with that text of the book at url in the catalog.</summary>
    Public Sub ClickBook(ByVal catalog As frmCatalog, ByVal url As String, ByVal text As String)
        For Each c As Control In catalog.pnlBook.Controls
            If TypeOf c Is Button AndAlso c.Text = text AndAlso CStr(c.Tag) = url Then CType(c, Button).PerformClick()
        Next
    End Sub

    ''' <summary>Opens the sample's physics book the way a user does, from the catalog.</summary>
    Public Function OpenReader() As frmReader
        ClickBook(OpenCatalog(), "physics", "View Book")
        Return Forms.frmReader
    End Function

    ''' <summary>The topic base path that the reader keeps for a topic of the sample book.</summary>
    Public Function Topic(ByVal name As String) As String
        Return New Uri(Install & "Content/physics/" & name).AbsoluteUri
    End Function
End Module
