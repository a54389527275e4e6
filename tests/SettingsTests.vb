Imports System.IO
Imports System.Reflection
Imports System.Text
Imports IYHer支援ランチャー

Public Class SettingsTests
    Inherits Launcher

    Private Shared ReadOnly Chrome As String = Path.Combine(Stubs, "browser", "chrome.exe")
    Private Shared ReadOnly Edge As String = Path.Combine(Stubs, "browser", "msedge.exe")
    ''' <summary>
    ''' These flags reach protected instance members of Control such as OnDragDrop.
    ''' </summary>
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' Opens 詳細設定 from the main window; the first step works the dialog, the others answer what it opens.
    ''' </summary>
    Private Function Settings(ByVal work As Action(Of Form2), ByVal ParamArray answers As Action(Of Form)()) As List(Of String)
        ' Answering passes each window as a Form, so the work step casts it to Form2. The step
        ' runs in the dialog's own message loop, so any box that a click inside work opens is
        ' answered by the answers, in order. The first returned text is therefore the dialog's
        ' title.
        Dim steps = {CType(Sub(dialog As Form) work(CType(dialog, Form2)), Action(Of Form))}.Concat(answers).ToArray()
        Return Answering(AddressOf Main.詳細設定ToolStripMenuItem.PerformClick, steps)
    End Function

    ''' <summary>
    ''' Opens the top page of Amazon (CheckBox4) and returns the browser stand-in's log line for it.
    ''' </summary>
    Private Function OpenedBy() As String
        ' Emptying the log lets Opened(1) see only this launch. Single fails if more than one line
        ' appears.
        File.WriteAllText(BrowserLog, "")
        Main.CheckBox4.Checked = True
        ' As in EmptyKeywordOpensTheTopPages, CheckBox4 with an empty keyword starts the browser
        ' with exactly one URL.
        Search("", Yes)
        Return Opened(1).Single()
    End Function

    Private Shared Sub Drop(ByVal dialog As Form2, ByVal file As String)
        Dim data As New DataObject(DataFormats.FileDrop, {file})
        ' The data holds a single path in FileDrop format. OnDragDrop is protected, so reflection
        ' raises DragDrop on Label1 as a real drop would.
        GetType(Control).GetMethod("OnDragDrop", Hidden).Invoke(dialog.Label1, {New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
    End Sub

    ''' <summary>
    ''' Writes a shortcut to target in the Shell Link format: the header with HasLinkTargetIDList and
    ''' HasLinkInfo, a one-item ID list, then LinkInfo with a volume ID and the local base path.
    ''' </summary>
    Private Shared Function Shortcut(ByVal target As String) As String
        ' The file goes to the temp folder, named after the target plus .lnk, and is not removed.
        Dim lnk As String = Path.Combine(Path.GetTempPath(), Path.GetFileName(target) & ".lnk")
        Dim header(75) As Byte
        header(0) = &H4C
        header(20) = 3
        Dim idList As Byte() = {6, 0, 4, 0, &H1F, &H50, 0, 0}
        Dim volume As Byte() = {&H11, 0, 0, 0, 3, 0, 0, 0, 0, 0, 0, 0, &H10, 0, 0, 0, 0}
        Dim basePath As Byte() = Encoding.UTF8.GetBytes(target & ChrW(0) & ChrW(0))
        Dim info As New List(Of Byte)
        For Each field As Integer In {&H1C + volume.Length + basePath.Length, &H1C, 1, &H1C, &H1C + volume.Length, 0, &H1B + volume.Length + basePath.Length}
            info.AddRange(BitConverter.GetBytes(field))
        Next
        File.WriteAllBytes(lnk, header.Concat(idList).Concat(info).Concat(volume).Concat(basePath).ToArray())
        Return lnk
    End Function

    <Fact>
    Public Sub OpensWithTheStoredChoicesAndTheSortedList()
        WriteConfig("AutoComplete=OFF", "TopMost=True", "Style=CheckBox", "Browser=/opt/b.exe", "BrowserSelect=Files")
        Start()
        Dim shown As Object() = Nothing
        Dim list As String() = Nothing

        ' All values are captured inside the dialog, while its modal loop runs. Button3 then
        ' closes it without saving.
        Settings(Sub(dialog)
                     shown = {dialog.RadioButton2.Checked, dialog.RadioButton4.Checked, dialog.Label1.Text, dialog.RadioButton6.Checked,
                              dialog.RadioButton8.Checked, Main.TopMost}
                     list = dialog.ListBox1.Items.Cast(Of String).ToArray()
                     dialog.Button3.PerformClick()
                 End Sub)

        ' These are the radio and label states that BrowserSelect=Files, AutoComplete=OFF and
        ' Style=CheckBox produce. The last value shows TopMost is switched off while the dialog is
        ' open.
        Assert.Equal({True, True, "/opt/b.exe", True, True, False}, shown)
        ' The list entries come back in sorted order.
        Assert.Equal({"chrome.exe", "msedge.exe"}, list)
        Assert.True(Main.TopMost)
        Assert.True(Main.最前面で表示ToolStripMenuItem.Checked)
    End Sub

    <Fact>
    Public Sub TopMostComesBackAfterOkAndCancel()
        WriteConfig("TopMost=True", "Browser=" & DefaultBrowser)
        Start()

        ' Button1 and Button3 close the dialog in different ways, and the window is topmost again
        ' after each.
        Settings(Sub(dialog) dialog.Button1.PerformClick())
        Assert.True(Main.TopMost)
        Assert.True(Main.最前面で表示ToolStripMenuItem.Checked)

        Settings(Sub(dialog) dialog.Button3.PerformClick())
        Assert.True(Main.TopMost)
        Assert.True(Main.最前面で表示ToolStripMenuItem.Checked)
    End Sub

    <Fact>
    Public Sub OkWithTheDefaultBrowserTakesItFromTheRegistry()
        WriteConfig("Browser=" & Edge, "BrowserSelect=Files")
        Start()

        Settings(Sub(dialog)
                     ' RadioButton1 with OK replaces the stored Edge path with the registry
                     ' default and switches BrowserSelect back to Registry. The next search uses
                     ' that default without a restart.
                     dialog.RadioButton1.Checked = True
                     dialog.Button1.PerformClick()
                 End Sub)

        Assert.Equal(DefaultBrowser, Ini("Browser"))
        Assert.Equal("Registry", Ini("BrowserSelect"))
        Assert.StartsWith("firefox.exe ", OpenedBy())
    End Sub

    <Fact>
    Public Sub ListEntryIsUsedAtOnceAndKeptWhenNothingNewIsPicked()
        Start()
        ' This builds a work step that picks entry from the list and confirms with OK.
        Dim pick = Function(entry As String) _
            Sub(dialog As Form2)
                dialog.RadioButton2.Checked = True
                dialog.ListBox1.SelectedItem = entry
                dialog.Button1.PerformClick()
            End Sub

        Settings(pick("msedge.exe"))
        Assert.Equal(Edge, Ini("Browser"))
        ' A list entry is saved as its full path, yet BrowserSelect stays Registry.
        Assert.Equal("Registry", Ini("BrowserSelect"))
        Assert.StartsWith("msedge.exe ", OpenedBy())

        Settings(pick("chrome.exe"))
        Assert.Equal(Chrome, Ini("Browser"))
        Assert.StartsWith("chrome.exe ", OpenedBy())

        Dim listShown As Boolean
        Settings(Sub(dialog)
                     ' On reopening, the dialog shows the list choice again. OK with no new pick
                     ' keeps the stored Chrome path.
                     listShown = dialog.RadioButton2.Checked AndAlso dialog.RadioButton3.Checked
                     dialog.Button1.PerformClick()
                 End Sub)
        Assert.True(listShown)
        Assert.Equal(Chrome, Ini("Browser"))
        Assert.StartsWith("chrome.exe ", OpenedBy())
    End Sub

    <Fact>
    Public Sub ListMistakesAreReportedAndTheDialogStays()
        Dim apps As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\"
        ' The key has no path value and exists before Start, so nopath.exe appears in the list.
        ' Finally removes it so other tests' lists stay unchanged.
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey(apps & "nopath.exe").Close()
        Try
            WriteConfig("AutoComplete=ON")
            Start()
            Dim stayed As New List(Of Boolean)

            ' First OK is clicked with nothing selected, then with nopath.exe. Each shows a box
            ' that is answered OK, and the dialog stays visible after both before Button3 closes
            ' it.
            Dim texts = Settings(Sub(dialog)
                                     dialog.Button1.PerformClick()
                                     stayed.Add(dialog.Visible)
                                     dialog.ListBox1.SelectedItem = "nopath.exe"
                                     dialog.Button1.PerformClick()
                                     stayed.Add(dialog.Visible)
                                     dialog.Button3.PerformClick()
                                 End Sub, OK, OK)

            Assert.Equal({"詳細設定", "リストの項目が選択されていません。", "レジストリキーが存在しません。"}, texts)
            Assert.Equal({True, True}, stayed)
            ' Because a config file exists, Load left Browser unset, and neither failed OK wrote
            ' it, so Ini returns its "" default.
            Assert.Equal("", Ini("Browser"))
        Finally
            Microsoft.Win32.Registry.LocalMachine.DeleteSubKey(apps & "nopath.exe")
        End Try
    End Sub

    <Fact>
    Public Sub FileChosenWithBrowseIsUsedAtOnce()
        Start()

        Settings(Sub(dialog)
                     dialog.RadioButton2.Checked = True
                     dialog.RadioButton4.Checked = True
                     ' Button2 opens the file window, which blocks inside this step until the
                     ' second step answers it. Only after that does Button1 run.
                     dialog.Button2.PerformClick()
                     dialog.Button1.PerformClick()
                 End Sub,
                 Sub(browse)
                     ' The only plain ComboBox with empty text is taken as the file-name box.
                     ' Clicking the accept button takes Edge's path.
                     browse.Controls.OfType(Of ComboBox).Single(Function(box) box.GetType() Is GetType(ComboBox) AndAlso box.Text = "").Text = Edge
                     CType(browse.AcceptButton, Button).PerformClick()
                 End Sub)

        Assert.Equal(Edge, Ini("Browser"))
        Assert.Equal("Files", Ini("BrowserSelect"))
        Assert.StartsWith("msedge.exe ", OpenedBy())

        Dim shown As Object() = Nothing
        Settings(Sub(dialog)
                     ' Reopening shows the Files choice and the picked path.
                     shown = {dialog.RadioButton4.Checked, dialog.Label1.Text}
                     dialog.Button3.PerformClick()
                 End Sub)
        Assert.Equal({True, Edge}, shown)
    End Sub

    <Fact>
    Public Sub DroppedFilesAreCheckedByExtensionAndShortcutTarget()
        WriteConfig("AutoComplete=ON")
        Start()
        Dim labels As New List(Of String)

        ' OK is clicked before any drop, so its box comes first. The .txt drop fails on its
        ' extension, and the shortcut to it fails on its target. Edge and the Chrome shortcut are
        ' accepted without a box, and Label1 shows the resolved target, not the .lnk path.
        Dim texts = Settings(Sub(dialog)
                                 dialog.RadioButton2.Checked = True
                                 dialog.RadioButton4.Checked = True
                                 dialog.Button1.PerformClick()
                                 Drop(dialog, "/tmp/notes.txt")
                                 Drop(dialog, Shortcut("/tmp/notes.txt"))
                                 Drop(dialog, Edge)
                                 labels.Add(dialog.Label1.Text)
                                 Drop(dialog, Shortcut(Chrome))
                                 labels.Add(dialog.Label1.Text)
                                 dialog.Button1.PerformClick()
                             End Sub, OK, OK, OK)

        Assert.Equal({"詳細設定", "参照先のファイルが選択されていません。", "拡張子が異常です。", "リンク先のファイルが異常です。"}, texts)
        Assert.Equal({Edge, Chrome}, labels)
        Assert.Equal(Chrome, Ini("Browser"))
        Assert.Equal("Files", Ini("BrowserSelect"))
        Assert.StartsWith("chrome.exe ", OpenedBy())
    End Sub

    <Fact>
    Public Sub AutocompleteAndStyleAreWrittenAndApplied()
        Start()

        Settings(Sub(dialog)
                     ' These choices set AutoComplete OFF and Style CheckBox. The main window
                     ' applies them as soon as OK is clicked.
                     dialog.RadioButton6.Checked = True
                     dialog.RadioButton8.Checked = True
                     dialog.Button1.PerformClick()
                 End Sub)

        Assert.Equal("OFF", Ini("AutoComplete"))
        Assert.Equal("CheckBox", Ini("Style"))
        Assert.Equal(AutoCompleteMode.None, Main.ComboBox1.AutoCompleteMode)
        Assert.Equal(Appearance.Normal, Main.CheckBox1.Appearance)
    End Sub

    <Fact>
    Public Sub CancelWritesNothing()
        Start()
        ' Load has already written the defaults. After Cancel the file must be unchanged byte for
        ' byte, and autocomplete must stay on.
        Dim before As String = File.ReadAllText(Config)

        Settings(Sub(dialog)
                     dialog.RadioButton2.Checked = True
                     dialog.RadioButton6.Checked = True
                     dialog.RadioButton8.Checked = True
                     dialog.Button3.PerformClick()
                 End Sub)

        Assert.Equal(before, File.ReadAllText(Config))
        Assert.Equal(AutoCompleteMode.SuggestAppend, Main.ComboBox1.AutoCompleteMode)
    End Sub

End Class
