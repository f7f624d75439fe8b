''' <summary>
''' The jobs of Switch CROSS through Form1 as Module1.Main opens it, run by stubs/run in the tests'
''' working folder, where the stand-ins keep drive C: as c:/ (install.ini and xstart.exe).
''' </summary>
Public Class FormTests
    ''' <summary>
    ''' Ini is the path passed to IniWrite and IniRead, while IniFile is the spelling the tests use
    ''' with File.ReadAllText to read back what the form wrote.
    ''' </summary>
    Const Ini As String = "C:\cross2\install.ini"
    Const IniFile As String = "c:/cross2/install.ini"

    ''' <summary>
    ''' Show and Activate give a fresh Form1 whose load-time setup has already run before any click;
    ''' callers dispose of it through Using.
    ''' </summary>
    Private Shared Function Open() As Form1
        Dim form As New Form1
        form.Show()
        form.Activate()
        Return form
    End Function

    Private Shared Function Dealerships(form As Form1) As Button()
        Return {form.Button1, form.Button2, form.Button7, form.Button10, form.Button11}
    End Function

    ''' <summary>
    ''' Order matters: the dealership test pairs index 0, 1 and 2 with its prod, qa and mig flags,
    ''' so Button5, Button6 and Button9 stand for those in that order.
    ''' </summary>
    Private Shared Function Environments(form As Form1) As Button()
        Return {form.Button5, form.Button6, form.Button9}
    End Function

    ''' <summary>
    ''' This is the state checked right after opening and again after Button8: every dealership is
    ''' enabled on white, every environment is disabled on light gray, and Button3 and Button4 are
    ''' off.
    ''' </summary>
    Private Shared Sub AssertStartState(form As Form1)
        For Each button In Dealerships(form)
            Assert.True(button.Enabled, button.Name)
            Assert.Equal(Color.White, button.BackColor)
        Next
        For Each button In Environments(form)
            Assert.False(button.Enabled, button.Name)
            Assert.Equal(Color.LightGray, button.BackColor)
        Next
        Assert.False(form.Button3.Enabled)
        Assert.False(form.Button4.Enabled)
    End Sub

    <Fact>
    Sub StartOffersTheDealershipsOnly()
        Using form = Open()
            Assert.True(form.Visible)
            AssertStartState(form)
        End Using
    End Sub

    <Fact>
    Sub MainKeepsTheFormOpenUntilItIsClosed()
        ' Main runs on its own STA thread because Windows Forms needs a single-threaded apartment;
        ' Join(3000) returning False shows Main still blocks while the form is open.
        Dim main As New Threading.Thread(AddressOf Module1.Main)
        main.SetApartmentState(Threading.ApartmentState.STA)
        main.Start()
        Assert.False(main.Join(3000))
        Dim form = Application.OpenForms.OfType(Of Form1)().Single()
        ' The form belongs to the Main thread, so it is closed through Invoke; Main must then
        ' return within ten seconds.
        form.Invoke(Sub() form.Close())
        Assert.True(main.Join(10000))
    End Sub

    <Theory>
    <InlineData("Button2", "635", True, True, False)>
    <InlineData("Button1", "949", True, True, True)>
    <InlineData("Button7", "384", True, False, False)>
    <InlineData("Button10", "81000", True, False, False)>
    <InlineData("Button11", "651", True, False, False)>
    Sub DealershipWritesItsCodeAndOffersItsEnvironments(name As String, code As String,
                                                        prod As Boolean, qa As Boolean, mig As Boolean)
        Using form = Open()
            Dim chosen = CType(form.Controls(name), Button)
            chosen.PerformClick()
            ' The trailing vbLf stops a shorter code from passing on a prefix; without it, a file
            ' holding hdlnr=81000 would also match an expected hdlnr=810.
            Assert.Contains("hdlnr=" & code & vbLf, File.ReadAllText(IniFile))
            For Each button In Dealerships(form)
                ' Colors are compared as ARGB values because Color equality also compares whether
                ' a color is named, and the read-back BackColor need not be the named one.
                Assert.Equal(If(button Is chosen, Color.Lime, Color.LightGray).ToArgb(), button.BackColor.ToArgb())
            Next
            ' Worked case: Button1 (949) gives True, True, True, so all three environments turn
            ' white and enabled; Button7 (384) offers only Button5.
            Dim offered = {prod, qa, mig}
            For i = 0 To 2
                Dim environment = Environments(form)(i)
                Assert.Equal(offered(i), environment.Enabled)
                Assert.Equal(If(offered(i), Color.White, Color.LightGray), environment.BackColor)
            Next
        End Using
    End Sub

    <Theory>
    <InlineData("Button10", "Button5", "10.112.220.121")>
    <InlineData("Button7", "Button5", "10.112.220.121")>
    <InlineData("Button11", "Button5", "10.112.220.121")>
    <InlineData("Button2", "Button5", "10.112.220.49")>
    <InlineData("Button1", "Button6", "10.112.220.37")>
    <InlineData("Button1", "Button9", "10.112.220.32")>
    Sub EnvironmentWritesItsServerAndLocksTheDealership(dealership As String, environment As String,
                                                        server As String)
        Using form = Open()
            ' The dealership must be clicked first: environments start disabled, and PerformClick
            ' does nothing on a disabled button.
            CType(form.Controls(dealership), Button).PerformClick()
            CType(form.Controls(environment), Button).PerformClick()
            Assert.Contains("DefaultWebServer=" & server & vbLf, File.ReadAllText(IniFile))
            Assert.Equal(Color.Yellow.ToArgb(), form.Controls(environment).BackColor.ToArgb())
            ' Once an environment is picked, the choice is locked: all eight buttons stay disabled
            ' until Button8 resets them.
            Assert.All(Dealerships(form).Concat(Environments(form)), Sub(button) Assert.False(button.Enabled))
            Assert.True(form.Button3.Enabled)
            Assert.True(form.Button4.Enabled)
        End Using
    End Sub

    <Fact>
    Sub ResetGoesBackToTheStartAndKeepsTheFile()
        Using form = Open()
            form.Button7.PerformClick()
            form.Button5.PerformClick()
            ' The snapshot is taken before the reset so the test can show that Button8 restores
            ' the controls without touching the file.
            Dim written = File.ReadAllText(IniFile)
            form.Button8.PerformClick()
            AssertStartState(form)
            Assert.Equal(written, File.ReadAllText(IniFile))
        End Using
    End Sub

    ''' <summary>Shell does not wait, so the stand-in gets a moment to write its line.</summary>
    Private Shared Function LastStart(count As Integer) As String
        ' The loop polls up to 100 times at 100 ms, about ten seconds, until the log holds count
        ' lines; if it never does, the read below returns an older line or throws, and the test
        ' fails.
        For i = 1 To 100
            If File.Exists("xstart.log") AndAlso File.ReadAllLines("xstart.log").Length >= count Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return File.ReadAllLines("xstart.log").Last()
    End Function

    <Fact>
    Sub SalesAndServiceStartTheirModules()
        ' Deleting the log first makes counts 1 and 2 refer to this test's own starts; File.Delete
        ' does nothing when the file is absent.
        File.Delete("xstart.log")
        Using form = Open()
            form.Button2.PerformClick()
            form.Button6.PerformClick()
            form.Button3.PerformClick()
            Assert.Equal("NGE", LastStart(1))
            form.Button4.PerformClick()
            Assert.Equal("TWE", LastStart(2))
            ' Both buttons stay enabled after use, so a module can be started again.
            Assert.True(form.Button3.Enabled)
            Assert.True(form.Button4.Enabled)
        End Using
    End Sub

    <Fact>
    Sub IniReadGivesTheDefaultForAMissingKey()
        ' A key is written first so the file and section exist; the two reads then test a missing
        ' key and a missing section rather than a missing file.
        IniWrite(Ini, "Settings", "hdlnr", "635")
        Assert.Equal("none", IniRead(Ini, "Settings", "missing", "none"))
        Assert.Equal("none", IniRead(Ini, "Missing", "hdlnr", "none"))
    End Sub

    <Fact>
    Sub IniErrorsAreRaisedOnlyWhenAsked()
        Const Lost As String = "missing/install.ini"
        ' Without the last argument, failures come back quietly, as False from IniWrite and an
        ' empty string from IniRead; passing True turns them into exceptions whose message
        ' prefixes are checked.
        Assert.False(IniWrite(Lost, "Settings", "hdlnr", "635"))
        Assert.Equal("", IniRead(Lost, "Settings", "hdlnr"))
        Assert.StartsWith("Impossibile aprire il file INI", Assert.Throws(Of Exception)(
                          Function() IniWrite(Lost, "Settings", "hdlnr", "635", True)).Message)
        Assert.StartsWith("Impossibile aprire il file INI", Assert.Throws(Of Exception)(
                          Function() IniRead(Lost, "Settings", "hdlnr", "", True)).Message)
        ' The file exists with only a section header, so the raised error is the missing
        ' section-or-key one, not the open failure.
        File.WriteAllText("errors.ini", "[Settings]" & vbLf)
        Assert.StartsWith("La sezione o la chiave", Assert.Throws(Of Exception)(
                          Function() IniRead("errors.ini", "Settings", "hdlnr", "", True)).Message)
    End Sub
End Class
