Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Xunit

' The forms share this process's registry and screen: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class G_MAINTests

    ''' <summary>
    ''' The Japanese-calendar key under HKEY_LOCAL_MACHINE that Open rewrites before each form is
    ''' built; InitialEraYear sits on it and the era list sits in its Eras subkey.
    ''' </summary>
    Const KEY_GENGO As String = "SYSTEM\CurrentControlSet\Control\Nls\Calendars\Japanese"

    ''' <summary>
    ''' Runs before any test touches Registry, so this process reads and writes a new, empty
    ''' registry folder under the temp directory.
    ''' </summary>
    Shared Sub New()
        ' Mono reads MONO_REGISTRY_PATH once, when this process first uses the registry.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", NewFolder())
    End Sub

    ''' <summary>
    ''' Creates a randomly named folder under the temp path and returns its full path; it serves as
    ''' a registry store or as a place for the browser log.
    ''' </summary>
    Private Shared Function NewFolder() As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    End Function

    ' Sets InitialEraYear (Nothing: no Japanese key at all) and, in Eras, the Reiwa era or not; then opens G_MAIN.
    Private Shared Function Open(ByVal initialEraYear As String, Optional ByVal reiwa As Boolean = True) As G_MAIN
        ' Passing False makes deleting an absent key do nothing, so each Open starts with no
        ' Japanese key, whatever the previous test wrote.
        Registry.LocalMachine.DeleteSubKeyTree(KEY_GENGO, False)
        If initialEraYear IsNot Nothing Then
            ' Both keys are disposed before the form is constructed, so the values are written
            ' before G_MAIN reads them.
            Using gengo = Registry.LocalMachine.CreateSubKey(KEY_GENGO), eras = gengo.CreateSubKey("Eras")
                gengo.SetValue("InitialEraYear", initialEraYear)
                ' The value name is the era's start date and its data holds the era's names joined
                ' by underscores; with reiwa False, Eras stays empty.
                If reiwa Then eras.SetValue("2019 05 01", "令和_令_Reiwa_R")
            End Using
        End If
        ' Show returns at once, unlike ShowDialog, so the caller can read the controls and then
        ' dispose the form through Using.
        Dim form As New G_MAIN()
        form.Show()
        Return form
    End Function

    Private Shared Function Find(ByVal form As Form, ByVal name As String) As Control
        ' The search includes nested containers; if no control has that name, indexing the empty
        ' result throws and fails the test.
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Xdotool(ByVal arguments As String) As Boolean
        ' Runs the tool directly, without a shell; a run still going after 30 seconds, or one that
        ' exits with a nonzero code, yields False.
        Using x = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False})
            Return x.WaitForExit(30000) AndAlso x.ExitCode = 0
        End Using
    End Function

    <Fact>
    Public Sub Starts_and_ends_with_the_exit_button()
        ' The program runs in its own mono process with its own empty registry folder, so it
        ' starts without the Japanese key.
        Dim start As New ProcessStartInfo("mono", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "a.exe")) With {.UseShellExecute = False}
        start.EnvironmentVariables("MONO_REGISTRY_PATH") = NewFolder()
        Application.DoEvents()  ' takes the windows of the forms that the other tests closed off the screen
        Using program = Process.Start(start)
            ' xdotool matches no Japanese title here: wait for "OK (保存)", then click 終了 beside it.
            Assert.True(Xdotool("search --sync --onlyvisible --name ^OK"))
            ' A matching window while the process is still alive shows that startup succeeded
            ' before anything is clicked.
            Assert.False(program.HasExited)
            ' %1 is the first window found; the pointer moves to offset 150,12 inside it, pauses,
            ' then left-clicks once.
            Assert.True(Xdotool("search --onlyvisible --name ^OK mousemove --window %1 150 12 sleep 0.3 click 1"))
            Assert.True(program.WaitForExit(10000))
            Assert.Equal(0, program.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub Shows_whether_the_Reiwa_era_is_known()
        ' "元年" with the Reiwa entry present should give blue text and the Reiwa picture.
        Using form = Open("元年")
            Assert.Equal("新元号 [令和] に対応しています。", Find(form, "Lbl_Nengo").Text)
            Assert.Equal(Drawing.Color.Blue, Find(form, "Lbl_Nengo").ForeColor)
            Assert.True(Find(form, "Pic_Reiwa").Visible)
            Assert.False(Find(form, "Pic_Heisei").Visible)
        End Using
        ' The same first-year value without any era entry switches to red text and the Heisei
        ' picture.
        Using form = Open("元年", reiwa:=False)
            Assert.Equal("新元号にまだ対応していません。", Find(form, "Lbl_Nengo").Text)
            Assert.Equal(Drawing.Color.Red, Find(form, "Lbl_Nengo").ForeColor)
            Assert.False(Find(form, "Pic_Reiwa").Visible)
            Assert.True(Find(form, "Pic_Heisei").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Shows_the_first_year_setting()
        ' "1年" should check RadioButton1 and appear inside the lbl_Gannen text, while "元年" checks
        ' RadioButton2.
        Using form = Open("1年")
            Assert.Equal("元号の 1 年目は、 [1年] が設定されています。", Find(form, "lbl_Gannen").Text)
            Assert.True(CType(Find(form, "RadioButton1"), RadioButton).Checked)
            Assert.False(CType(Find(form, "RadioButton2"), RadioButton).Checked)
        End Using
        Using form = Open("元年")
            Assert.False(CType(Find(form, "RadioButton1"), RadioButton).Checked)
            Assert.True(CType(Find(form, "RadioButton2"), RadioButton).Checked)
        End Using
    End Sub

    <Fact>
    Public Sub Without_the_registry_keys_says_so_and_shows_no_setting()
        ' Passing Nothing deletes the key and creates nothing in its place.
        Using form = Open(Nothing)
            Assert.Equal("新元号の設定が参照できません。", Find(form, "Lbl_Nengo").Text)
            Assert.Equal("", Find(form, "lbl_Gannen").Text)
            Assert.Equal("令和元年1月22日", Find(form, "lbl_wareki").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Shows_todays_date_in_the_Japanese_calendar()
        Using form = Open("元年")
            Dim today = Date.Today
            ' The Reiwa year is the Gregorian year minus 2018, so 2024 gives 令和6年; MM and dd are
            ' zero-padded, so 5 March reads 03月05日.
            Assert.Equal("現在の和暦日付： 令和" & (today.Year - 2018) & "年" & today.ToString("MM月dd日"), Find(form, "lbl_wareki").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Links_open_their_pages_in_the_browser()
        Dim log = IO.Path.Combine(NewFolder(), "browser.log")
        ' The log path goes into this process's environment as BROWSER_LOG, and the test expects
        ' each opened link to add one line to that file.
        Environment.SetEnvironmentVariable("BROWSER_LOG", log)
        ' OnClick is protected on Control, so it is reached by reflection with NonPublic and
        ' Instance, which raises Click as a user click would.
        Dim onClick = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using form = Open("元年")
            Dim links = {"PictureBox1", "lbl_info2"}
            For i = 0 To links.Length - 1
                onClick.Invoke(Find(form, links(i)), {EventArgs.Empty})
                ' Polls every 100 ms, for up to 10 seconds per link, until the log holds i+1
                ' lines; on timeout the loop ends and the Equal check below fails.
                Dim deadline = Date.Now.AddSeconds(10)
                Do Until (IO.File.Exists(log) AndAlso IO.File.ReadAllLines(log).Length > i) OrElse Date.Now > deadline
                    Threading.Thread.Sleep(100)
                Loop
            Next
            ' One line per link, in click order; the form must still be shown afterwards.
            Assert.Equal({"https://www.vendor-site.example", "https://www.era-tool.example/offer/index.html"}, IO.File.ReadAllLines(log))
            Assert.True(form.Visible)
        End Using
    End Sub

End Class
