Imports System.IO
Imports IYHer支援ランチャー

Public Class MainWindowTests
    Inherits Launcher

    ''' <summary>
    ''' The space and the non-ASCII characters let the search URLs show both the + for the space and
    ''' each shop's own percent-encoding of the same text.
    ''' </summary>
    Private Const Keyword As String = "メモリ 4GB"

    ''' <summary>
    ''' These are the keyword box's dropdown entries, which the tests expect to match
    ''' search_history.ini line for line.
    ''' </summary>
    Private Function Items() As String()
        Return Main.ComboBox1.Items.Cast(Of String).ToArray()
    End Function

    ''' <summary>
    ''' Each line is the default browser's file name, a space and the URL. The lines are sorted
    ''' because the browser processes can write their log lines in any order, so callers sort the
    ''' log the same way before comparing.
    ''' </summary>
    Private Function Logged(ByVal ParamArray urls As String()) As String()
        Return urls.Select(Function(url) Path.GetFileName(DefaultBrowser) & " " & url).OrderBy(Function(line) line).ToArray()
    End Function

    <Fact>
    Public Sub FirstStartWritesTheDefaultsAndDetectsTheBrowser()
        ' The history exists but config.ini does not, so Load has to write the defaults and still
        ' load the history into the box.
        File.WriteAllLines(History, {"HDD", "メモリ"})
        Start()

        Assert.Equal("ON", Ini("AutoComplete"))
        Assert.Equal("False", Ini("TopMost"))
        Assert.Equal("Button", Ini("Style"))
        Assert.Equal(DefaultBrowser, Ini("Browser"))
        Assert.Equal("Registry", Ini("BrowserSelect"))
        Assert.Equal(AutoCompleteMode.SuggestAppend, Main.ComboBox1.AutoCompleteMode)
        Assert.Equal({"HDD", "メモリ"}, Items())
    End Sub

    <Fact>
    Public Sub LaterStartAppliesConfig()
        ' No search runs in this test, so the browser path is stored but never started.
        WriteConfig("AutoComplete=ON", "TopMost=True", "Style=CheckBox", "Browser=/opt/b.exe", "BrowserSelect=Files")
        File.WriteAllLines(History, {"SSD"})
        Start()

        Assert.True(Main.TopMost)
        Assert.True(Main.最前面で表示ToolStripMenuItem.Checked)
        Assert.Equal(AutoCompleteMode.SuggestAppend, Main.ComboBox1.AutoCompleteMode)
        Assert.Equal("Files", brselect)
        Assert.Equal(Appearance.Normal, Main.CheckBox30.Appearance)
        Assert.Equal({"SSD"}, Items())
    End Sub

    <Fact>
    Public Sub OtherConfigValuesFallBackAndNoHistoryIsNoError()
        ' These values differ from the accepted ones only in letter case, and each falls back: on
        ' gives no autocomplete, true leaves the window not topmost, and checkbox keeps the button
        ' style.
        WriteConfig("AutoComplete=on", "TopMost=true", "Style=checkbox")

        ' One OK step is offered, but no window appears during Load even without a history file,
        ' so no texts come back.
        Assert.Empty(Answering(AddressOf Start, OK))
        Assert.False(Main.TopMost)
        Assert.False(Main.最前面で表示ToolStripMenuItem.Checked)
        Assert.Equal(AutoCompleteMode.None, Main.ComboBox1.AutoCompleteMode)
        Assert.Equal(Appearance.Button, Main.CheckBox1.Appearance)
        Assert.Empty(Items())
    End Sub

    <Fact>
    Public Sub KeywordSearchOpensEachShopWithItsCharsetAndKeepsTheKeyword()
        Start()
        Main.CheckBox1.Checked = True
        Main.CheckBox5.Checked = True
        Main.CheckBox13.Checked = True

        ' Yes confirms the search. The single returned text is that confirmation's message.
        Assert.Equal({"選択した店舗で検索を開始しますか？"}, Search(Keyword, Yes))
        ' Opened(3) waits for three log lines. Each shop gets the keyword in a different byte
        ' encoding, while 4GB and the + for the space stay the same.
        Assert.Equal(Logged("http://www.coneco.net/PriceList.asp?FREE_WORD=%83%81%83%82%83%8a+4GB",
                            "http://www.ark-pc.co.jp/list/?key=%a5%e1%a5%e2%a5%ea+4GB&cat=&listype=&dsp=0&order=&limit=&col=",
                            "http://shop.tsukumo.co.jp/search/?referer=header&return_url=&category=&keyword=%e3%83%a1%e3%83%a2%e3%83%aa+4GB"),
                     Opened(3).OrderBy(Function(line) line))
        Assert.Equal({Keyword}, File.ReadAllLines(History))
        Assert.Equal({Keyword}, Items())
    End Sub

    <Fact>
    Public Sub KeywordIsSavedTrimmedOnceAndBlankNever()
        Start()
        Main.CheckBox2.Checked = True

        ' No declines each search, yet the keyword is still saved: " HDD " is trimmed, the second
        ' HDD adds no duplicate, and the blank keyword is not stored.
        Search(" HDD ", No)
        Search("HDD", No)
        Search("   ", No)

        Assert.Equal({"HDD"}, File.ReadAllLines(History))
        Assert.Equal({"HDD"}, Items())
    End Sub

    <Fact>
    Public Sub EnterAnsweredNoOpensNothing()
        Start()
        Main.CheckBox1.Checked = True
        Main.ComboBox1.Text = "HDD"
        ' OnKeyPress is protected, so reflection raises KeyPress with a carriage return on the
        ' keyword box, which is the same route as pressing Enter.
        Dim press As Reflection.MethodInfo = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

        Dim texts = Answering(Sub() press.Invoke(Main.ComboBox1, {New KeyPressEventArgs(ControlChars.Cr)}), No)

        Assert.Equal({"選択した店舗で検索を開始しますか？"}, texts)
        ' Opened(1) waits about five seconds for a line that never comes, then returns the empty
        ' log.
        Assert.Empty(Opened(1))
    End Sub

    <Fact>
    Public Sub EmptyKeywordOpensTheTopPages()
        Start()
        Main.CheckBox4.Checked = True
        Main.CheckBox30.Checked = True

        ' An empty keyword gets a different confirmation than a search. The logged URLs are the
        ' two shops' top pages, with no query.
        Assert.Equal({"選択した店舗のTOPを表示しますか？"}, Search("", Yes))
        Assert.Equal(Logged("http://www.amazon.co.jp/", "http://2ch.net/"), Opened(2).OrderBy(Function(line) line))
    End Sub

    <Fact>
    Public Sub NothingTickedSaysSo()
        Start()

        ' Each case shows one box, answered with OK. Unlike a search answered No, the keyword is
        ' not saved when no box is ticked, so no history file appears.
        Assert.Equal({"検索欄が空で、チェックも入っていません。"}, Search("", OK))
        Assert.Equal({"チェックが入っていません。"}, Search("HDD", OK))
        Assert.False(File.Exists(History))
    End Sub

    <Fact>
    Public Sub SelectAllAndClearAll()
        Start()
        ' OfType is evaluated lazily, so each Count below re-reads the current check states of the
        ' boxes placed directly on the form.
        Dim boxes = Main.Controls.OfType(Of CheckBox)()

        Main.Button1.PerformClick()
        Assert.Equal(30, boxes.Count(Function(box) box.Checked))
        Main.Button2.PerformClick()
        Assert.Equal(0, boxes.Count(Function(box) box.Checked))
    End Sub

    <Fact>
    Public Sub HistoryDialogShowsTheFileOrSaysThereIsNone()
        Start()
        Dim show As Action = AddressOf Main.検索履歴の表示ToolStripMenuItem.PerformClick

        ' The confirmation is answered Yes; the second window then shows either a no-history
        ' message or the file's exact text, line breaks included. No ends it after the first box.
        Assert.Equal({"検索履歴を表示しますか？", "検索履歴が存在しません。"}, Answering(show, Yes, OK))
        File.WriteAllText(History, "HDD" & vbCrLf & "SSD" & vbCrLf)
        Assert.Equal({"検索履歴を表示しますか？", "HDD" & vbCrLf & "SSD" & vbCrLf}, Answering(show, Yes, OK))
        Assert.Equal({"検索履歴を表示しますか？"}, Answering(show, No))
    End Sub

    <Fact>
    Public Sub AlwaysOnTopTogglesAndIsSavedOnClose()
        Start()

        ' The menu item switches TopMost at once. The value reaches config.ini only when the
        ' window closes.
        Main.最前面で表示ToolStripMenuItem.PerformClick()
        Assert.True(Main.TopMost)
        Main.Close()

        Assert.Equal("True", Main.GetIni("config", "TopMost", "", Config))
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindowAndSavesTopMost()
        WriteConfig("TopMost=True")
        Start()
        ' The config is deleted after Load, so the TopMost=True read afterwards can only have been
        ' written when the window closed.
        File.Delete(Config)

        Main.終了ToolStripMenuItem.PerformClick()

        ' Closing a shown, non-modal form disposes it, so IsDisposed proves the menu item closed
        ' the window.
        Assert.True(Main.IsDisposed)
        Assert.Equal("True", Main.GetIni("config", "TopMost", "", Config))
    End Sub

    <Fact>
    Public Sub VersionInformation()
        Start()

        ' The message holds the product name and the version on two lines.
        Assert.Equal({"IYHer支援ランチャー" & vbCrLf & "Version 2.1.0.0"}, Answering(AddressOf Main.バージョン情報ToolStripMenuItem.PerformClick, OK))
    End Sub

End Class
