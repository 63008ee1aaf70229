Public Class ProgramTests

    ' Runs the program's own start (My.MyApplication's Main) on a thread of its own, hands its
    ' main window to use once shown, then closes it and waits for the program to end.
    Private Shared Function RunProgram(ByVal use As Action(Of Form)) As Boolean
        Dim entry = GetType(WindowsApplication1.Form1).Assembly.EntryPoint
        Dim program As New Threading.Thread(Sub() entry.Invoke(Nothing, {New String() {}}))
        program.SetApartmentState(Threading.ApartmentState.STA)
        program.IsBackground = True
        program.Start()
        Dim form As Form = Nothing
        Dim waited = Stopwatch.StartNew()
        Do While form Is Nothing And waited.Elapsed.TotalSeconds < 30
            Threading.Thread.Sleep(100)
            form = Application.OpenForms.OfType(Of WindowsApplication1.Form1)().FirstOrDefault(Function(f) f.Visible)
        Loop
        Assert.NotNull(form)
        form.Invoke(Sub() use(form))
        form.Invoke(Sub() form.Close())
        Return program.Join(30000)
    End Function

    <Fact>
    Public Sub StartShowsForm1AndEndsWhenItCloses()
        Dim title As String = Nothing
        Dim buttons As String() = Nothing
        Assert.True(RunProgram(Sub(form)
                                   title = form.Text
                                   buttons = form.Controls.OfType(Of Button)().Select(Function(b) b.Text).ToArray()
                               End Sub))
        Assert.Equal("PfadSchreiber-V0.2 by Alridex", title)
        Assert.Equal({"Starten!"}, buttons)
    End Sub

    <Fact>
    Public Sub StartenAppendsOnceForTheStartFolderAndEachSubfolderBeneath()
        Dim work = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Dim root = IO.Path.Combine(work, "C:", "psordner")
        IO.Directory.CreateDirectory(IO.Path.Combine(root, "a", "a1"))
        IO.Directory.CreateDirectory(IO.Path.Combine(root, "b"))
        IO.File.WriteAllText(IO.Path.Combine(root, "x.txt"), "")
        Environment.CurrentDirectory = work
        Dim psfiles = IO.Path.Combine(root, "psfiles.txt")
        ' The start folder and its three subfolders each add the line once; the file x.txt adds none.
        Dim fourCopies = String.Concat(Enumerable.Repeat("This is new text to be added.", 4))

        Assert.True(RunProgram(Sub(form) form.Controls.OfType(Of Button)().Single().PerformClick()))
        Assert.Equal(fourCopies, IO.File.ReadAllText(psfiles))
        Assert.False(IO.File.Exists(IO.Path.Combine(root, "pstext.txt")))

        ' A start folder given already ending in "\" walks the same entries.
        IO.File.Delete(psfiles)
        Call New WindowsApplication1.Form1().ForEachSubPath("C:\psordner\")
        Assert.Equal(fourCopies, IO.File.ReadAllText(psfiles))
    End Sub

End Class
