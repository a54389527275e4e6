Imports System.IO
Imports System.Runtime.CompilerServices
Imports IYHer支援ランチャー

''' <summary>
''' Runs the launcher's forms in this test host. The program keeps config.ini and search_history.ini in
''' Application.StartupPath, here the test host's folder; each test starts without them and removes them.
''' The registry is seeded once by stubs/seed-registry.sh, as the start command does.
''' </summary>
Public MustInherit Class Launcher
    Implements IDisposable

    Protected Shared ReadOnly Stubs As String = StubsFolder()
    Protected Shared ReadOnly DefaultBrowser As String = Path.Combine(Stubs, "browser", "firefox.exe")
    Protected ReadOnly Config As String = Path.Combine(Application.StartupPath, "config.ini")
    Protected ReadOnly History As String = Path.Combine(Application.StartupPath, "search_history.ini")
    Protected ReadOnly BrowserLog As String = Path.GetTempFileName()
    Protected Main As Form1

    Shared Sub New()
        Dim registry As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "registry")
        If Directory.Exists(registry) Then Directory.Delete(registry, True)
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", registry)
        Dim seed As New ProcessStartInfo("sh", """" & Path.Combine(Stubs, "seed-registry.sh") & """") With {.UseShellExecute = False}
        seed.EnvironmentVariables("MONO_REGISTRY_PATH") = registry
        Process.Start(seed).WaitForExit()
    End Sub

    Private Shared Function StubsFolder(<CallerFilePath> Optional source As String = "") As String
        Return Path.GetFullPath(Path.Combine(Path.GetDirectoryName(source), "..", "stubs"))
    End Function

    Protected Sub New()
        File.Delete(Config)
        File.Delete(History)
        Environment.SetEnvironmentVariable("BROWSER_LOG", BrowserLog)
        wasTopMost = 0
        brselect = Nothing
        chosenBrowser = Nothing
    End Sub

    ''' <summary>
    ''' Makes and shows the main window as the start does; its Load event reads or writes config.ini.
    ''' </summary>
    Protected Sub Start()
        Main = New Form1()
        Main.Show()
    End Sub

    Protected Sub WriteConfig(ParamArray lines As String())
        File.WriteAllLines(Config, {"[config]"}.Concat(lines))
    End Sub

    Protected Function Ini(ByVal key As String) As String
        Return Main.GetIni("config", key, "", Config)
    End Function

    ''' <summary>
    ''' Runs action and answers the modal windows it opens, in order, each with the next step; returns
    ''' their texts (a message box's message, else the window's title). A step runs from the window's
    ''' message loop, so a window that it opens in turn is answered by the step after it.
    ''' </summary>
    Protected Function Answering(ByVal action As Action, ByVal ParamArray steps As Action(Of Form)()) As List(Of String)
        Dim texts As New List(Of String)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                If texts.Count < steps.Length AndAlso seen.Add(top) Then
                    Dim message = top.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    texts.Add(If(message Is Nothing, top.Text, CStr(message.GetValue(top))))
                    top.BeginInvoke(steps(texts.Count - 1), top)
                End If
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    Protected Shared Function Reply(ByVal answer As DialogResult) As Action(Of Form)
        Return Sub(box) box.DialogResult = answer
    End Function

    Protected Shared ReadOnly Yes As Action(Of Form) = Reply(DialogResult.Yes)
    Protected Shared ReadOnly No As Action(Of Form) = Reply(DialogResult.No)
    Protected Shared ReadOnly OK As Action(Of Form) = Reply(DialogResult.OK)

    ''' <summary>
    ''' Types text in the keyword box and clicks 検索開始, answering the confirmation.
    ''' </summary>
    Protected Function Search(ByVal text As String, ByVal answer As Action(Of Form)) As List(Of String)
        Main.ComboBox1.Text = text
        Return Answering(AddressOf Main.Button3.PerformClick, answer)
    End Function

    ''' <summary>
    ''' The browser stand-in's log: one "name URL" line for each URL it was started with. The browser runs
    ''' on its own, so this waits until count lines are there (or a few seconds have passed).
    ''' </summary>
    Protected Function Opened(ByVal count As Integer) As String()
        For wait As Integer = 1 To 100
            If File.ReadAllLines(BrowserLog).Length >= count Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Threading.Thread.Sleep(200)
        Return File.ReadAllLines(BrowserLog)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Main IsNot Nothing AndAlso Not Main.IsDisposed Then Main.Close()
        File.Delete(Config)
        File.Delete(History)
        File.Delete(BrowserLog)
    End Sub

End Class
