' The test plays the update server: the code's own URL reaches this listener through the proxy.
Public Class UpdateTests
    Implements IDisposable

    ''' <summary>
    ''' Online is the body the listener returns to every request, and Requested keeps the raw URL of
    ''' the latest one, so tests set the reply and then check what was fetched.
    ''' </summary>
    Private Shared Online, Requested As String

    ''' <summary>
    ''' One listener on port 8765 serves every test in the class from a background task that loops
    ''' for the life of the process.
    ''' </summary>
    Shared Sub New()
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://*:8765/")
        listener.Start()
        Task.Run(Sub()
                     Do
                         ' GetContext blocks until a request arrives; because requests come
                         ' through the proxy, RawUrl holds the absolute URL rather than only a
                         ' path.
                         Dim context = listener.GetContext()
                         Requested = context.Request.RawUrl
                         Dim body = Text.Encoding.UTF8.GetBytes(Online)
                         context.Response.OutputStream.Write(body, 0, body.Length)
                         context.Response.Close()
                     Loop
                 End Sub)
    End Sub

    ' Under Mono, Application.ProductVersion is the calling assembly's: Module1 sees the program's.
    Private Shared ReadOnly Current As String = FileVersionInfo.GetVersionInfo(GetType(Module1).Assembly.Location).ProductVersion
    Private Shared ReadOnly Newer As String = Current & ".1"
    Private Shared ReadOnly Download As String = Application.CommonAppDataPath & "passwort.ini"

    ' A download that an interrupted check left behind must not stop the next check.
    Public Sub New()
        ' This runs before each test, so it undoes an unreachable proxy left by an earlier test.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:8765/")
        ' The empty leftover file must be gone after each check.
        IO.File.WriteAllText(Download, "")
    End Sub

    ' Runs a job that opens a modal window, hands that window to handle from a timer, closes it and returns it.
    Private Shared Function WhileModal(job As Action, Optional handle As Action(Of Form) = Nothing) As Form
        Dim seen As Form = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' Tick runs inside the message loop of the modal window that
                                   ' job opened, so it finds that window while job is still
                                   ' blocked.
                                   seen = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                   If seen Is Nothing Then Return
                                   timer.Stop()
                                   handle?.Invoke(seen)
                                   ' Closing the modal window ends its ShowDialog, which lets job
                                   ' return.
                                   seen.Close()
                               End Sub
        timer.Start()
        job()
        timer.Dispose()
        ' Nothing means no modal window appeared before job returned.
        Return seen
    End Function

    <Fact>
    Public Sub NewerVersionOpensUpdateWindowOwnedByForm1()
        Online = Newer
        ' Disposing first makes My.Forms build a fresh frmAutoUpdate, so each check must show its
        ' own window, including a silent check after a manual one.
        For Each check In New Action() {AddressOf Updatepruefung, AddressOf Updatepruefung_manuell, AddressOf Updatepruefung}
            My.Forms.frmAutoUpdate.Dispose()
            check()
            Assert.False(IO.File.Exists(Download))
            Assert.Equal("http://www.updates.example/update/passwort.ini", Requested)
            Assert.True(My.Forms.frmAutoUpdate.Visible)
            Assert.Same(My.Forms.Form1, My.Forms.frmAutoUpdate.Owner)
            ' The online version must appear between markup tags in the label.
            Assert.Contains(">" & Newer & "<", My.Forms.frmAutoUpdate.lblOnline.Text)
        Next
    End Sub

    <Fact>
    Public Sub SameVersionShowsNothingSilentlyAndAMessageBoxManually()
        Online = Current
        Updatepruefung()
        Assert.False(IO.File.Exists(Download))
        ' The message box's caption is its Text.
        Assert.Equal("Kein Update verfügbar", WhileModal(AddressOf Updatepruefung_manuell)?.Text)
        Assert.False(IO.File.Exists(Download))
        ' Nor does a server that can't be reached.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:1/")
        Updatepruefung()
        Updatepruefung_manuell()
        Assert.False(My.Forms.frmAutoUpdate.Visible)
    End Sub

    <Fact>
    Public Sub Form1LoadRunsSilentCheckAndItsButtonTheManualOne()
        Online = Newer
        ' Show raises Load, which runs the silent check before Show returns.
        My.Forms.Form1.Show()
        Assert.True(My.Forms.frmAutoUpdate.Visible)
        Online = Current
        Assert.Equal("Kein Update verfügbar", WhileModal(AddressOf My.Forms.Form1.ButtonX1.PerformClick)?.Text)
    End Sub

    <Fact>
    Public Sub ChangelogButtonOpensChangelogAndOkayClosesIt()
        My.Forms.frmAutoUpdate.Show()
        Dim closedByOkay = False
        Dim changelog = WhileModal(AddressOf My.Forms.frmAutoUpdate.ButtonX1.PerformClick,
                                   Sub(form)
                                       CType(form, frmChangelog).ButtonX1.PerformClick()
                                       ' Records whether the Okay button hid the changelog before
                                       ' WhileModal closes it.
                                       closedByOkay = Not form.Visible
                                   End Sub)
        Assert.Same(My.Forms.frmChangelog, changelog)
        Assert.True(closedByOkay)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the collection, because disposing a form removes it from OpenForms during
        ' the loop.
        For Each form In Application.OpenForms.Cast(Of Form).ToList()
            form.Dispose()
        Next
    End Sub
End Class
