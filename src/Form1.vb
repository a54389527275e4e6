' Opens web pages in a chosen browser, one for each of thirty check boxes: either each checked
' site's front page or a search for the keyword typed in ComboBox1. Load builds the Archks array
' and then Setting applies config.ini and fills the combo from search_history.ini, both kept in
' the startup folder. StartSearch, reached by Enter or Button3, appends new keywords to the
' history file, URL-encodes the keyword and starts the browser executable once per checked box.
' The executable path sits in the browser field, filled from the registry's http handler or from
' the Form2 settings dialog. TopMost follows its menu item, is switched off while Form2 is open
' and is written back to config.ini on closing.
Imports System.Text
Imports System.Web


Public Class Form1
    ''' <summary>
    ''' Startup folder of the program; config.ini and search_history.ini are always built from it.
    ''' </summary>
    Dim path As String = Application.StartupPath
    ''' <summary>
    ''' Filled in Form1_Load before Setting runs, because Setting's style loop indexes it.
    ''' </summary>
    Dim Archks As CheckBox()

    ''' <summary>
    ''' Trimmed copy of the last searched keyword, used only to decide what goes into the history
    ''' file.
    ''' </summary>
    Dim newitem As String

    ''' <summary>
    ''' Scratch result of splitting a history line; only element 0 is used.
    ''' </summary>
    Dim Items As String()

    ''' <summary>
    ''' Executable path that StartSearch passes to Process.Start, with each URL as the command-line
    ''' argument.
    ''' </summary>
    Dim browser As String

    Dim autoCompList As AutoCompleteStringCollection

    ''' <summary>
    ''' The ANSI "A" entry point is used, so the String arguments are marshalled as ANSI text.
    ''' </summary>
    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" ( _
        ByVal lpAppName As String, _
        ByVal lpKeyName As String, _
        ByVal lpString As String, _
        ByVal lpFileName As String) _
        As Integer

    ''' <summary>
    ''' lpReturnedString is a preallocated String that the API fills in place; nSize must not exceed
    ''' its length.
    ''' </summary>
    Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" ( _
        ByVal lpAppName As String, _
        ByVal lpKeyName As String, _
        ByVal lpDefault As String, _
        ByVal lpReturnedString As String, _
        ByVal nSize As Integer, _
        ByVal lpFileName As String) _
        As Integer

    '指定した名前のセクションにあるキーの値を返す関数
    Public Function GetIni( _
        ByVal ApName As String, _
        ByVal KeyName As String, _
        ByVal Defaults As String, _
        ByVal Filename As String) _
        As String

        ' Builds a 255-character buffer, lets the API write the value or Defaults into it followed
        ' by a null, and cuts at that null. Because the API writes at most nSize characters
        ' including the terminator, longer values come back cut to 254 characters.
        Dim work As String

        work = Space$(255)

        GetPrivateProfileString( _
            ApName, _
            KeyName, _
            Defaults, _
            work, Len(work), Filename)

        ' InStr is 1-based, so subtracting 1 gives the number of characters before the terminator.
        ' For example, a value "ON" leaves the null at position 3, and Left takes 2 characters.
        Return Microsoft.VisualBasic.Left(work, InStr(work, vbNullChar) - 1)

    End Function

    ''' <summary>
    ''' Thin wrapper over WritePrivateProfileString, which creates the file and the section when
    ''' they do not exist yet. Every caller passes section "config" and config.ini.
    ''' </summary>
    Public Sub PutIni( _
        ByVal ApName As String, _
        ByVal KeyName As String, _
        ByVal Param As String, _
        ByVal Filename As String)

        WritePrivateProfileString(ApName, KeyName, Param, Filename)

    End Sub

    Private Sub UseDefaultBrowser()

        ' Can be an empty string when the registry has no usable http command, and that empty path
        ' is then stored and used as the browser.
        Dim defaultBrowser As String = GetDefaultBrowserExePath()

        ' Both keys are written together so that BrowserSelect "Registry" always travels with the
        ' path it came from.
        PutIni("config", "Browser", defaultBrowser, path & "\config.ini")
        PutIni("config", "BrowserSelect", "Registry", path & "\config.ini")

        browser = defaultBrowser

    End Sub

    Private Sub RestoreTopMost()


        ' wasTopMost = 1 means the settings handler switched TopMost off before showing Form2. This
        ' puts it back, and 0 leaves things as they are.
        If wasTopMost = 1 Then

            Me.TopMost = True
            最前面で表示ToolStripMenuItem.Checked = True

        End If

    End Sub

    Private Function GetDefaultBrowserExePath() As String

        ' Reads the command that the registry associates with the http protocol.
        Return _GetDefaultExePath("http\shell\open\command")

    End Function

    ''' <summary>
    ''' Returns the executable part of the default value of an HKEY_CLASSES_ROOT command key, or an
    ''' empty string if the key or value is missing or blank.
    ''' </summary>
    Private Function _GetDefaultExePath(ByVal keyPath As String) As String

        Dim exePath As String = ""
        Dim regKey As Microsoft.Win32.RegistryKey = Nothing

        regKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(keyPath)

        If regKey IsNot Nothing Then

            ' An empty name reads the key's default value; the key is closed right after, since
            ' only this one value is needed.
            Dim temp As String = CType(regKey.GetValue(String.Empty), String)
            regKey.Close()

            ' In VB, comparing a String with Nothing is also true for "", so both a missing and an
            ' empty value end here.
            If temp = Nothing Then
                Return exePath
            End If

            temp = temp.Trim()

            If temp.Length = 0 Then
                Return exePath
            End If

            ' A quoted command keeps the text between the first two quotes. For example,
            ' "C:\Apps\web.exe" "%1" has its closing quote at index 16, so Substring(1, 15) yields
            ' C:\Apps\web.exe.
            If temp.Chars(0) = """"c Then

                Dim lastQuote As Integer = temp.IndexOf(""""c, 1)

                ' An opening quote with no closing quote leaves exePath empty.
                If lastQuote <> -1 Then
                    exePath = temp.Substring(1, lastQuote - 1)
                End If
                
            Else

                ' An unquoted command keeps everything before the first space. For example,
                ' C:\web.exe %1 has its space at index 10, giving C:\web.exe; with no space, the
                ' whole trimmed value is returned.
                Dim firstSpace As Integer = temp.IndexOf(" "c)

                If firstSpace <> -1 Then
                    exePath = temp.Substring(0, firstSpace)
                Else
                    exePath = temp
                End If

            End If

        End If

        Return exePath

    End Function

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Fixed border keeps the user from resizing the form at run time.
        Me.FormBorderStyle = FormBorderStyle.FixedSingle

        ' The order of this array is a contract: Archks(n) is CheckBox(n+1). The index loops in
        ' StartSearch and the style loops depend on this, so new boxes go on the end.
        Archks = New CheckBox() {CheckBox1, CheckBox2, CheckBox3, CheckBox4, CheckBox5, CheckBox6, CheckBox7, CheckBox8, CheckBox9, CheckBox10, CheckBox11, CheckBox12, CheckBox13, CheckBox14, CheckBox15, CheckBox16, CheckBox17, CheckBox18, CheckBox19, CheckBox20, CheckBox21, CheckBox22, CheckBox23, CheckBox24, CheckBox25, CheckBox26, CheckBox27, CheckBox28, CheckBox29, CheckBox30}

        ' Must come after the Archks array is built.
        Call Setting()

    End Sub

    ''' <summary>
    ''' Applies config.ini to the form and loads the search history into ComboBox1. On a first run,
    ''' with no config.ini, it writes defaults instead and skips the rest of the config reads.
    ''' </summary>
    Private Sub Setting()


        Try

            Dim reader As System.IO.StreamReader
            Dim read As String

            Dim config As String = path & "\config.ini"

            ' Dir returns an empty string when no file matches. The attribute mask lets read-only,
            ' hidden and system files count as present.
            If Dir(config, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Archive) = "" Then

                ' First run: these three keys plus Browser and BrowserSelect from
                ' UseDefaultBrowser make up the whole default config.
                PutIni("config", "AutoComplete", "ON", path & "\config.ini")
                PutIni("config", "TopMost", "False", path & "\config.ini")
                PutIni("config", "Style", "Button", path & "\config.ini")


                Call UseDefaultBrowser()

                ' Mirrors the AutoComplete "ON" default just written, since the config branch
                ' below is skipped on this path.
                ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems

                config = Nothing

                Dim read_his As String = path & "\search_history.ini"


                ' Without a history file, the first run ends with an empty combo list.
                If Dir(read_his, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Archive) = "" Then

                    read_his = Nothing

                    Return

                Else

                    Dim reader_his As System.IO.StreamReader
                    reader_his = New System.IO.StreamReader(path & "\search_history.ini")

                    Dim read_his2 As String = reader_his.ReadLine()
                    Dim value_his As String

                    ' Each line becomes one combo item, so duplicate lines in the file show up as
                    ' duplicate items.
                    While (IsNothing(read_his2) = False)
                        ' ReadLine already ends lines at a carriage return and strips it, so
                        ' Items(0) is normally the whole line.
                        Items = read_his2.Split(vbCr)
                        value_his = Items(0)
                        ComboBox1.Items.Add(value_his)

                        read_his2 = reader_his.ReadLine()

                    End While

                    reader_his.Close()
                    reader_his = Nothing
                    read_his2 = Nothing
                    value_his = Nothing

                End If

                ' Leaves TopMost, the check box style and brselect at their designer values for
                ' this first run.
                Return

            End If

            ' An empty default means that a missing key reads as "", which falls into the
            ' not-topmost branch.
            Dim topmost_config As String = GetIni("config", "TopMost", "", path & "\config.ini")

            ' Only the exact text "True", as FormClosing writes it, turns TopMost on.
            If topmost_config = "True" Then

                '最前面に表示にする

                Me.TopMost = True
                最前面で表示ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked

            Else

                '表示しない

                Me.TopMost = False
                最前面で表示ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Unchecked

            End If

            topmost_config = Nothing

            ' Any value other than exactly "ON", including a missing key, turns autocomplete off.
            Dim AutoComp As String = GetIni("config", "AutoComplete", "", path & "\config.ini")

            If AutoComp = "ON" Then

                ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems

            Else

                ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
                ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None

            End If

            AutoComp = Nothing

            browser = GetIni("config", "Browser", "", path & "\config.ini")
            ' brselect is a field shared outside this file. It holds the BrowserSelect key as read
            ' here and again after the settings dialog closes.
            brselect = GetIni("config", "BrowserSelect", "", path & "\config.ini")
            Dim style_config As String = GetIni("config", "Style", "", path & "\config.ini")

            ' Only "CheckBox" changes the boxes. "Button" or any other value leaves them as the
            ' designer set them.
            If style_config = "CheckBox" Then


                For i As Integer = 0 To Archks.Length - 1 Step 1

                    Archks(i).Appearance = Appearance.Normal
                    Archks(i).TextAlign = ContentAlignment.MiddleLeft

                Next i

            End If

            style_config = Nothing

            ' If the history file is missing here, the constructor throws FileNotFoundException.
            ' The first Catch swallows it, so the config values above stay applied and the combo
            ' stays empty.
            reader = New System.IO.StreamReader(path & "\search_history.ini")

            read = reader.ReadLine()
            Dim value As String

            ' Same line-by-line load as the first-run branch.
            While (IsNothing(read) = False)
                Items = read.Split(vbCr)
                value = Items(0)
                ComboBox1.Items.Add(value)

                read = reader.ReadLine()

            End While

            reader.Close()
            reader = Nothing
            read = Nothing
            value = Nothing

        Catch errf As System.IO.FileNotFoundException

        Catch err As System.Exception

            ' Any other failure is reported in a plain message box and then again in a
            ' Retry/Cancel box.
            MsgBox(err.Message)

            Dim dialog As System.Windows.Forms.DialogResult

            dialog = System.Windows.Forms.MessageBox.Show(err.Message, "Error", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)

            If dialog = DialogResult.Retry Then

                ' Retry reruns all of Setting from the start, recursively, so repeated failures
                ' keep asking until one run succeeds or Cancel is chosen.
                Call Setting()

            End If

        End Try


    End Sub

    ''' <summary>
    ''' Validates the input, records new keywords and opens one browser process per checked box,
    ''' either with the site's front page or with a search URL.
    ''' </summary>
    Private Sub StartSearch()

        'チェックの数を数える
        Dim b As Integer
        Dim i As Integer = 0
        Dim sjisText As String
        Dim eucText As String
        Dim utf8Text As String

        ' The count only separates the no-boxes-checked case from the rest; the launches below
        ' test each box again.
        For b = 0 To Archks.Length - 1 Step 1

            If Archks(b).CheckState = CheckState.Checked Then
                i += 1
            End If

        Next b

        If i = 0 Then

            ' Text = Nothing is true for an empty combo. Text made only of spaces is not empty and
            ' goes to the search branch.
            If ComboBox1.Text = Nothing Then

                MsgBox("検索欄が空で、チェックも入っていません。")

            Else

                MsgBox("チェックが入っていません。")

            End If

        Else

            ' Boxes checked but no keyword: after a Yes/No confirmation, only the front pages
            ' open.
            If ComboBox1.Text = Nothing Then

                Dim ret_topwin As System.Windows.Forms.DialogResult

                ret_topwin = MessageBox.Show("選択した店舗のTOPを表示しますか？", "確認", MessageBoxButtons.YesNo)

                If ret_topwin = DialogResult.Yes Then

                    ' Each box is tested on its own, so every checked box starts its own browser
                    ' process, in box order from 1 to 30. Answering No opens nothing.
                    If CheckBox1.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.coneco.net/")
                    End If
                    If CheckBox2.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.bestgate.net/")
                    End If
                    If CheckBox3.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://kakaku.com/pc/")
                    End If
                    If CheckBox4.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.amazon.co.jp/")
                    End If
                    If CheckBox5.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.ark-pc.co.jp/")
                    End If
                    If CheckBox6.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.faith-go.co.jp/")
                    End If
                    If CheckBox7.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.geno-web.jp/")
                    End If
                    If CheckBox8.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://nttxstore.jp/")
                    End If
                    If CheckBox9.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.oneness-corp.com/")
                    End If
                    If CheckBox10.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www1.pcdepot.co.jp/")
                    End If
                    If CheckBox11.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.sofmap.co.jp/")
                    End If
                    If CheckBox12.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.tzone.com/diy/index.jsp")
                    End If
                    If CheckBox13.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://shop.tsukumo.co.jp/")
                    End If
                    If CheckBox14.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.twotop.co.jp/")
                    End If
                    If CheckBox15.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.users-side.co.jp/")
                    End If
                    If CheckBox16.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.1-s.jp/")
                    End If
                    If CheckBox17.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.oliospec.com/")
                    End If
                    If CheckBox18.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.clevery.co.jp/")
                    End If
                    If CheckBox19.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.toeimusen.co.jp/~th/index.html")
                    End If
                    If CheckBox20.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.dospara.co.jp/")
                    End If
                    If CheckBox21.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.pc-koubou.jp/")
                    End If
                    If CheckBox22.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.freesia-net.co.jp/index.htm")
                    End If
                    If CheckBox23.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://dennobaio.jp/index.html")
                    End If
                    If CheckBox24.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://shopping.yahoo.co.jp/")
                    End If
                    If CheckBox25.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://auctions.yahoo.co.jp/")
                    End If
                    If CheckBox26.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.rakuten.co.jp/")
                    End If
                    If CheckBox27.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://auction.rakuten.co.jp/")
                    End If
                    If CheckBox28.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.google.co.jp/")
                    End If
                    If CheckBox29.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.yahoo.co.jp/")
                    End If
                    If CheckBox30.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://2ch.net/")
                    End If

                End If

            Else

                ' Only the history uses the trimmed text; the URLs encode ComboBox1.Text
                ' untrimmed. For example, "  gpu " is stored as gpu but encoded as ++gpu+.
                newitem = ComboBox1.Text.Trim()

                ' Whitespace-only input trims to empty, so it is not recorded, but the search is
                ' still offered. Contains is an exact match, so a repeat keyword is skipped, while
                ' one differing only in case is added.
                If String.IsNullOrEmpty(newitem) = False And ComboBox1.Items.Contains(newitem) = False Then

                    '新しいアイテムを追加。
                    ComboBox1.Items.Add(newitem)

                    ' True opens in append mode, creating the file if needed. The file gets one
                    ' keyword per line, which Setting reads back on the next start.
                    Dim objWrite As New System.IO.StreamWriter(path & "\search_history.ini", True)
                    objWrite.WriteLine(newitem)
                    objWrite.Close()

                End If

                Dim ret As System.Windows.Forms.DialogResult

                ' The keyword is already saved by this point, so answering No still leaves it in
                ' the history.
                ret = MessageBox.Show("選択した店舗で検索を開始しますか？", "確認", MessageBoxButtons.YesNo)

                If ret = DialogResult.Yes Then

                    Dim sjisDone As Integer = 0
                    Dim eucDone As Integer = 0
                    Dim utf8Done As Integer = 0

                    ' Each encoded keyword is built at most once per search, and its Done flag
                    ' stops it being rebuilt for later checked boxes. Shift_JIS text feeds most
                    ' shop URLs, EUC-JP text feeds ark, PC DEPOT, the Yahoo and Rakuten shopping
                    ' and auction searches and 2ch, and UTF-8 text feeds TSUKUMO, 1's and Yahoo!
                    ' search.
                    For i2 As Integer = 0 To Archks.Length - 1 Step 1

                        If Archks(i2).CheckState = CheckState.Checked Then


                            If sjisDone = 0 AndAlso (i2 = 1 Or 2 Or 3 Or 4 Or 6 Or 7 Or 8 Or 9 Or 11 Or 12 Or 14 Or 15 Or 17 Or 18 Or 19 Or 20 Or 21 Or 22 Or 23 Or 28) Then

                                Dim ct As Encoding
                                ct = System.Text.Encoding.GetEncoding("Shift_JIS")
                                ' Shift_JIS turns the text into bytes, and UrlEncode leaves ASCII
                                ' letters and digits as they are, makes a space a plus and writes
                                ' other bytes as %XX. For example, "a b" becomes a+b.
                                Dim targetBytes As Byte() = ct.GetBytes(ComboBox1.Text)
                                sjisText = HttpUtility.UrlEncode(targetBytes)
                                sjisDone = 1

                            End If

                            If eucDone = 0 AndAlso (i2 = 5 Or 10 Or 24 Or 25 Or 26 Or 27 Or 30) Then

                                Dim ct As Encoding
                                ' Same steps as the Shift_JIS block, with EUC-JP bytes.
                                ct = System.Text.Encoding.GetEncoding("EUC-JP")
                                Dim targetBytes As Byte() = ct.GetBytes(ComboBox1.Text)
                                eucText = HttpUtility.UrlEncode(targetBytes)
                                eucDone = 1

                            End If

                            If utf8Done = 0 AndAlso (i2 = 13 Or 16) Then

                                Dim ct As Encoding
                                ' Same steps again, with UTF-8 bytes.
                                ct = System.Text.Encoding.GetEncoding("UTF-8")
                                Dim targetBytes As Byte() = ct.GetBytes(ComboBox1.Text)
                                utf8Text = HttpUtility.UrlEncode(targetBytes)
                                utf8Done = 1

                            End If

                        End If

                    Next i2

                    ' Each URL below is fixed text with one of the three encoded keywords spliced
                    ' in. Which of the three a site gets is set only by the variable named on its
                    ' line. Percent escapes in the fixed parts are sent exactly as written.
                    If CheckBox1.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.coneco.net/PriceList.asp?FREE_WORD=" & sjisText)
                    End If
                    If CheckBox2.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.bestgate.net/search.phtml?word=" & sjisText)
                    End If
                    If CheckBox3.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://kakaku.com/search_results/" & sjisText & "/?category=0001&search.x=15&search.y=16")
                    End If
                    If CheckBox4.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.amazon.co.jp/s/ref=nb_ss_gw?__mk_ja_JP=%83J%83%5E%83J%83i&url=search-alias%3Daps&field-keywords=" & sjisText & "&x=0&y=0")
                    End If
                    If CheckBox5.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.ark-pc.co.jp/list/?key=" & eucText & "&cat=&listype=&dsp=0&order=&limit=&col=")
                    End If
                    If CheckBox6.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.faith-go.co.jp/search/?cat=0&q=" & sjisText & "&op=0")
                    End If
                    If CheckBox7.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.google.co.jp/search?hl=ja&inlang=ja&domains=geno-web.jp&sitesearch=geno-web.jp&ie=Shift_JIS&oe=Shift_JIS&q=" & sjisText & "&btnG=%8C%9F%8D%F5&sitesearch=geno-web.jp")
                    End If
                    If CheckBox8.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://nttxstore.jp/freeSearch/searchName.asp?FM=99&FREE_WORD=" & sjisText & "&x=0&y=0")
                    End If
                    If CheckBox9.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.google.co.jp/search?hl=ja&inlang=ja&domains=oneness-corp.com&sitesearch=oneness-corp.com&ie=Shift_JIS&oe=Shift_JIS&q=" & sjisText & "&btnG=%8C%9F%8D%F5&sitesearch=oneness-corp.com")
                    End If
                    If CheckBox10.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www1.pcdepot.co.jp/webshop/commerce/CSfEcSearchList_001.jsp?KEY_SEARCH=" & eucText & "&SEARCH_BLOCK=1&SEARCH_MAIN=1")
                    End If
                    If CheckBox11.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.sofmap.com/search_result/exec/?mode=SEARCH&styp=p_bar&product_type=NEW&product_type=USED&gid=&keyword=" & sjisText & "&GO_L.x=0&GO_L.y=0")
                    End If
                    If CheckBox12.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.google.co.jp/search?hl=ja&inlang=ja&domains=tzone.com&sitesearch=tzone.com&ie=Shift_JIS&oe=Shift_JIS&q=" & sjisText & "&btnG=%8C%9F%8D%F5&sitesearch=tzone.com")
                    End If
                    If CheckBox13.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://shop.tsukumo.co.jp/search/?referer=header&return_url=&category=&keyword=" & utf8Text)
                    End If
                    If CheckBox14.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.twotop.co.jp/search/?cat=0&q=" & sjisText & "&gr=0")
                    End If
                    If CheckBox15.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.google.co.jp/search?hl=ja&inlang=ja&domains=users-side.co.jp/shopping/hanzyou/&sitesearch=users-side.co.jp/shopping/hanzyou/&ie=Shift_JIS&oe=Shift_JIS&q=" & sjisText & "&btnG=%8C%9F%8D%F5&sitesearch=users-side.co.jp/shopping/hanzyou/")
                    End If
                    If CheckBox16.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.1-s.jp/products/list/?mode=search&name=" & utf8Text & "&name_op=AND")
                    End If
                    If CheckBox17.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.oliospec.com/item_search/?=&keyword=" & sjisText & "&orderingColumn=&submit.x=0&submit.y=0")
                    End If
                    If CheckBox18.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.clevery.co.jp/eshop/goods/search.aspx?search=x&tree=&keyword=" & sjisText & "&cle_headSearchButtonfield.x=0&cle_headSearchButtonfield.y=0")
                    End If
                    If CheckBox19.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.google.co.jp/search?hl=ja&inlang=ja&domains=toeimusen.co.jp&sitesearch=toeimusen.co.jp&ie=Shift_JIS&oe=Shift_JIS&q=" & sjisText & "&btnG=%8C%9F%8D%F5&sitesearch=toeimusen.co.jp")
                    End If
                    If CheckBox20.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.dospara.co.jp/5goods_parts/parts_list.php?h=d&f=d&m=parts&ft=" & sjisText & "&fu1=&fu2=&sk=parts&x=0&y=0&lf=0")
                    End If
                    If CheckBox21.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.pc-koubou.jp/goods/search.php?m=a&ak=" & sjisText & "&pbutton.x=0&pbutton.y=0")
                    End If
                    If CheckBox22.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.freesia-net.co.jp/cgi-bin/test/msearch.cgi?query=" & sjisText & "&set=1&num=10&hint=%8A%BF%8E%9A%83R%81%5B%83h%94%BB%92%E8%97p%95%B6%8E%9A%97%F1")
                    End If
                    If CheckBox23.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.dennobaio.jp/asp/cgi-bin/shop.php?uid=&screen=gds_srh&reload=&gds_view=&gds_inf=&display=&mkr_nm=&mdl_nm=&type_nm=&prc[0]=&prc[1]=&year=&etc1=&etc2=" & sjisText & "&etc4=&etc5=&sort=0&soldout=1&srh=1&clr=&set_rep=&page=1&word=")
                    End If
                    If CheckBox24.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://shopping.yahoo.co.jp/search?first=1&p=" & eucText & "&cid=2502&x=0&y=0")
                    End If
                    If CheckBox25.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://search3.auctions.yahoo.co.jp/jp/search/auc?p=" & eucText & "&auccat=23336&alocale=0jp&acc=jp")
                    End If
                    If CheckBox26.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://esearch.rakuten.co.jp/rms/sd/esearch/vc?sv=2&v=2&e=0&s=28&sub=0&k=0&oid=000&uwd=1&sitem=" & eucText & "&f=A&nitem=&g=100026&min=&max=&p=0")
                    End If
                    If CheckBox27.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://esearch.rakuten.co.jp/rms/sd/esearch/vc?sv=13&v=2&e=0&s=4&f=A&sub=1&k=0&oid=000&uwd=1&sitem=" & eucText & "&sf=1&min=&max=&g=100026&rc=00&tr=0&p=0")
                    End If
                    If CheckBox28.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://www.google.co.jp/search?hl=ja&q=" & sjisText & "&btnG=Google+%E6%A4%9C%E7%B4%A2&lr=&aq=f&oq=")
                    End If
                    If CheckBox29.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://search.yahoo.co.jp/search?p=" & utf8Text & "&search.x=1&fr=top_ga1_sa&tid=top_ga1_sa&ei=UTF-8&aq=&oq=")
                    End If
                    If CheckBox30.Checked Then
                        System.Diagnostics.Process.Start(browser, "http://find.2ch.net/?STR=" & eucText & "&COUNT=50&TYPE=TITLE&BBS=ALL")
                    End If

                    sjisText = Nothing
                    eucText = Nothing
                    utf8Text = Nothing

                End If

            End If

        End If

    End Sub

    Private Sub 詳細設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 詳細設定ToolStripMenuItem.Click

        ' TopMost is switched off while Form2 is open, and wasTopMost records whether it was on.
        ' Clearing the menu check also fires its CheckedChanged handler.
        If TopMost = True Then

            TopMost = False
            最前面で表示ToolStripMenuItem.Checked = False
            wasTopMost = 1

        Else

            wasTopMost = 0

        End If

        ' A new Form2 is built on every open, and ShowDialog(Me) blocks this handler until it
        ' closes.
        Dim form2 As New Form2
        Dim result As DialogResult = form2.ShowDialog(Me)

        ' Only OK applies the dialog's choices. Any other result goes straight to RestoreTopMost.
        If result = DialogResult.OK Then

            ' RadioButton1 re-reads the registry browser and persists it. RadioButton2 takes the
            ' browser that Form2 put in chosenBrowser, when a new one was chosen.
            If form2.RadioButton1.Checked Then

                ' Re-reads the registry now, so a changed system default is picked up, and writes
                ' it to config.ini.
                UseDefaultBrowser()

            ElseIf form2.RadioButton2.Checked AndAlso chosenBrowser <> Nothing Then

                browser = chosenBrowser
                ' Cleared so that a later OK with RadioButton2 but no new pick keeps the current
                ' browser.
                chosenBrowser = Nothing

            End If

            ' Re-read after either branch, so brselect matches whatever BrowserSelect the dialog
            ' or UseDefaultBrowser last wrote.
            brselect = GetIni("config", "BrowserSelect", "", path & "\config.ini")

            ' If neither RadioButton5 nor RadioButton6 is checked, autocomplete stays as it was.
            If form2.RadioButton5.Checked Then

                ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems

            ElseIf form2.RadioButton6.Checked Then

                ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
                ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None

            End If
            Dim x As Integer
            ' RadioButton7 gives push-button boxes with centred text. RadioButton8 gives the plain
            ' check box look, the same one Setting applies for Style "CheckBox".
            If form2.RadioButton7.Checked Then


                For x = 0 To Archks.Length - 1 Step 1

                    Archks(x).Appearance = Appearance.Button
                    Archks(x).TextAlign = ContentAlignment.MiddleCenter

                Next x

            ElseIf form2.RadioButton8.Checked Then


                For x = 0 To Archks.Length - 1 Step 1

                    Archks(x).Appearance = Appearance.Normal
                    Archks(x).TextAlign = ContentAlignment.MiddleLeft

                Next x

            End If

        End If

        ' Runs after OK and after Cancel alike, so TopMost is restored either way.
        Call RestoreTopMost()

    End Sub

    Private Sub TOPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOPToolStripMenuItem.Click

        ' The one-argument Process.Start opens the URL with the system's default handler, not the
        ' browser field.
        System.Diagnostics.Process.Start("http://iyhoo.net/")

    End Sub

    Private Sub 購入奨励リストToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 購入奨励リストToolStripMenuItem.Click

        System.Diagnostics.Process.Start("http://iyhoo.net/index.php?%B9%D8%C6%FE%BE%A9%CE%E5%A5%EA%A5%B9%A5%C8")

    End Sub

    Private Sub 現行スレToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 現行スレToolStripMenuItem.Click

        System.Diagnostics.Process.Start("http://ttsearch.net/s2.cgi?k=%83C%83%84%83b%83b%83z%83H%83H%83H%83I%83I%83H%83I%83E%81I%8f%d5%93%ae%94%83%82%a2%81I%81I&s=pc11.2ch.net&b=jisaku&o=s")

    End Sub

    Private Sub 最前面で表示ToolStripMenuItem_CheckedChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最前面で表示ToolStripMenuItem.CheckedChanged

        ' Fires for user clicks and also when Setting, RestoreTopMost or the settings handler
        ' change the check in code. This keeps TopMost equal to the menu check.
        If 最前面で表示ToolStripMenuItem.CheckState = CheckState.Checked Then

            Me.TopMost = True

        Else

            Me.TopMost = False

        End If

    End Sub

   

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim lo As Integer = 0

        ' Checks all thirty boxes in Archks.
        For lo = 0 To Archks.Length - 1 Step 1

            Archks(lo).Checked = True

        Next lo

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim lo As Integer = 0

        ' Clears all thirty boxes in Archks.
        For lo = 0 To Archks.Length - 1 Step 1

            Archks(lo).Checked = False

        Next lo

    End Sub

    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click

        Me.Close()

    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress

        ' Enter in the combo box starts a search; other keys are left to the combo.
        If e.KeyChar = ControlChars.Cr Then

            Call StartSearch()

        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Same entry point as Enter in the combo box.
        Call StartSearch()

    End Sub

    Private Sub 検索履歴の表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 検索履歴の表示ToolStripMenuItem.Click

        Dim dialog As System.Windows.Forms.DialogResult

        dialog = MessageBox.Show("検索履歴を表示しますか？", "確認", MessageBoxButtons.YesNo)

        If dialog = DialogResult.Yes Then

            Dim read_his As String = path & "\search_history.ini"

            ' Same existence test as in Setting, so hidden or read-only files also count as
            ' present.
            If Dir(read_his, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Archive) = "" Then

                read_his = Nothing

                MsgBox("検索履歴が存在しません。")

                Return

            Else


                ' Shows the whole file in one message box, one keyword per line, oldest first
                ' because StartSearch appends new keywords.
                Dim history As String = System.IO.File.ReadAllText(read_his)

                MsgBox(history)

            End If

        End If

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Closing persists only TopMost. The value is written as "True" or "False", matching the
        ' exact "True" test in Setting.
        If Me.TopMost = True Then

            PutIni("config", "TopMost", "True", path & "\config.ini")

        Else

            PutIni("config", "TopMost", "False", path & "\config.ini")

        End If

    End Sub

    Private Sub バージョン情報ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報ToolStripMenuItem.Click

        MessageBox.Show("IYHer支援ランチャー" & vbCrLf & "Version 2.1.0.0", "バージョン情報")

    End Sub

    Private Sub 更新の確認ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 更新の確認ToolStripMenuItem.Click

        ' Opened with the system's default handler, like the other menu links.
        System.Diagnostics.Process.Start("http://updates.example/Ver210.html")

    End Sub

End Class
