' A settings dialog that picks which browser executable the program uses and saves it, with
' AutoComplete and Style options, to config.ini in the startup folder through the ANSI Win32
' profile-string calls. On load it reads config.ini and checks radio buttons: a stored browser
' equal to the http open command's executable selects the default option; otherwise brselect
' chooses between the registry list and the file option. A browser comes from the http default,
' from a name picked in the App Paths list (filled the first time that option is checked), or from
' an .exe dropped or browsed onto Label1, with .lnk files resolved through WSH. Button1 writes the
' settings and closes with OK, Button3 closes without writing, and WndProc ignores the system
' close command.
Imports Microsoft.Win32
Imports System.IO
Imports System.Windows.Forms
Imports IWshRuntimeLibrary


Public Class Form2
    'GetPrivateProfileStringを呼び出すための、外部参照の定義
    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias _
            "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, _
            ByVal lpString As String, ByVal lpFileName As String) As Integer
    Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias _
     "GetPrivateProfileStringA" (ByVal lpAppName As String, _
     ByVal lpKeyName As String, ByVal lpDefault As String, ByVal _
     lpReturnedString As String, ByVal nSize As Integer, _
     ByVal lpFileName As String) As Integer

    Dim path As String = System.Windows.Forms.Application.StartupPath
    ''' <summary>
    ''' Set to 1 when SaveListBrowser finds no path. Button1_Click then exits before anything is written,
    ''' including the AutoComplete and Style settings.
    ''' </summary>
    Dim noPath As Integer = 0
    Dim browser As String
    Dim br As String
    ''' <summary>
    ''' WSH shell object, used only to open .lnk files and read their targets.
    ''' </summary>
    Dim wsc As New WshShellClass

    'INIファイルから文字列を取り出すための関数を定義する
    Function GetIni(ByVal ApName As String, ByVal KeyName As String, _
            ByVal Defaults As String, ByVal Filename As String) As String
        ' A 255-space buffer is passed by value as an ANSI string; the API fills it and appends a
        ' null terminator.
        GetIni = Space(255)
        GetPrivateProfileString(ApName, KeyName, Defaults, GetIni, Len(GetIni), Filename)
        ' Cuts at the first null. For a stored "ON", the buffer starts "ON" then a null, InStr
        ' returns 3 and Left keeps 2 characters.
        GetIni = Microsoft.VisualBasic.Left(GetIni, InStr(GetIni, vbNullChar) - 1)
    End Function
    Public Sub PutIni(ByVal ApName As String, ByVal KeyName As String, ByVal Param As String, ByVal Filename As String)
        ' The section and key are created in the file if absent, so the first save works without
        ' an existing config.ini.
        WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub

    Private Sub SyncBrowserPanel()
        If RadioButton1.Checked Then
            Panel1.Enabled = False
        Else
            Panel1.Enabled = True
        End If
    End Sub

    Private Sub SyncListOrFile()
        If RadioButton3.Checked Then
            Label1.Enabled = False
            ListBox1.Enabled = True
        Else
            Label1.Enabled = True
            ListBox1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Set to 1 after the first fill so ListBox1 is never filled twice.
    ''' </summary>
    Private listFilled As Integer = 0
    Private Sub SaveListBrowser()
        Dim keyPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\"
        Dim app As String
        app = ListBox1.SelectedItem
        keyPath = keyPath + app

        Dim subKey As String = ""
        Try
            ' Opens HKLM App Paths\<selected name>. A missing key gives Nothing, and the GetValue
            ' call on it raises the NullReferenceException caught below.
            Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey(keyPath)
            ' The empty name reads the key's default value, which holds the executable path.
            Dim value As String = CStr(regKey.GetValue(subKey))
            regKey.Close()

            ' A missing default value gives Nothing from CStr, which VB string comparison treats
            ' as equal to vbNullString, so it takes the error branch.
            If value <> vbNullString Then
                Dim c As Char() = """"
                ' Trim(c) strips only leading and trailing double quotes, so a value written as
                ' "C:\x\b.exe" in quotes is saved without them.
                PutIni("config", "Browser", value.Trim(c), path & "\config.ini")
                chosenBrowser = value.Trim(c)
                noPath = 0
            Else
                MsgBox("レジストリキーが存在しません。")
                noPath = 1
            End If
        Catch e As NullReferenceException
            ' レジストリキーの読み込み時に発生した例外をキャッチした時の処理
            MsgBox("レジストリ［" + keyPath + "］の［" + subKey + "］がありません。")
            noPath = 1
        End Try
    End Sub
    Private Sub SaveDefaultBrowser()
        Dim defaultBrowser As String
        defaultBrowser = GetDefaultBrowserExePath()
        PutIni("config", "Browser", defaultBrowser, Me.path & "\config.ini")
    End Sub
    Private Function GetDefaultBrowserExePath() As String
        ' Reads HKEY_CLASSES_ROOT\http\shell\open\command, the command line used to open http
        ' links.
        Return Me._GetDefaultExePath("http\shell\open\command")
    End Function
    Private Function _GetDefaultExePath(ByVal keyPath As String) As String
        Dim exePath As String = ""

        Dim regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(keyPath)

        ' A missing key skips parsing and returns the empty path.
        If Not regKey Is Nothing Then
            Dim sValue As String = Convert.ToString(regKey.GetValue(String.Empty))
            regKey.Close()

            If sValue = vbNullString Then
                Return exePath
            End If

            sValue = sValue.Trim()

            If sValue.Length = 0 Then
                Return exePath
            End If

            ' Quoted command: for "C:\P\b.exe" -- "%1" (path in quotes), the closing quote is
            ' found at dstPos, and Substring(1, dstPos - 1) returns C:\P\b.exe. An unclosed quote
            ' leaves the result empty.
            If sValue.Chars(0) = """"c Then
                Dim dstPos As Integer = sValue.IndexOf(""""c, 1)

                If dstPos <> -1 Then
                    exePath = sValue.Substring(1, dstPos - 1)
                End If
            Else
                ' Unquoted command: for C:\b.exe %1 the text before the first space is the path;
                ' with no space the whole value is used.
                Dim dstPos As Integer = sValue.IndexOf(" "c)

                If dstPos <> -1 Then
                    exePath = sValue.Substring(0, dstPos)
                Else
                    exePath = sValue
                End If
            End If
        End If

        Return exePath
    End Function
    Private Sub FillBrowserList()
        Dim keyPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\"
        ' レジストリキーを開く
        Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey(keyPath)
        ' サブキーの名前の配列を取得する
        Dim subKeyNames As String() = regKey.GetSubKeyNames()
        ' レジストリキーを閉じる
        regKey.Close()
        ' サブキーの名前を表示する
        Dim name As String
        For Each name In subKeyNames
            'ファイルを一覧表示
            ListBox1.Items.Add(name)
        Next name
        ' Setting Sorted after the adds also sorts the items already present.
        ListBox1.Sorted = True

    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormBorderStyle = FormBorderStyle.FixedSingle
        ' wasTopMost is compared with 1 here; when it holds 1 the dialog is made topmost too, so
        ' it is not hidden behind the calling window.
        If wasTopMost = 1 Then
            Me.TopMost = True
        End If

        browser = GetIni("config", "Browser", "", path & "\config.ini")
        ' Exact string comparison with the current http handler; any difference in case or quoting
        ' selects the custom option.
        If browser = GetDefaultBrowserExePath() Then
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
            If brselect = "Registry" Then
                RadioButton3.Checked = True
            ElseIf brselect = "Files" Then
                RadioButton4.Checked = True
                ' Showing the stored path in Label1 replaces the drop prompt, so Button1 later
                ' treats it as a chosen file.
                Label1.Text = browser
            End If
        End If
        Dim OnOff As String = GetIni("config", "AutoComplete", "", path & "\config.ini")
        If OnOff = "ON" Then
            RadioButton5.Checked = True
        Else
            RadioButton6.Checked = True
        End If
        Dim style As String = GetIni("config", "Style", "", path & "\config.ini")
        If style = "Button" Then
            RadioButton7.Checked = True
        Else
            RadioButton8.Checked = True
        End If
        ' Runs last so Panel1 matches whichever of RadioButton1 or RadioButton2 ended up checked.
        SyncBrowserPanel()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Panel1.Enabled = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Panel1.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RadioButton1.Checked Then
            SaveDefaultBrowser()
        Else
            ' Panel1 is disabled while the default option is checked, so the list and file choices
            ' are only read when it is enabled.
            If Panel1.Enabled Then
                If RadioButton3.Checked Then
                    Dim str As String
                    str = ListBox1.SelectedItem
                    ' With no list item selected, the save continues only if config.ini already
                    ' had a browser, which is then left unchanged.
                    If str = vbNullString Then
                        If browser = vbNullString Then
                            MsgBox("リストの項目が選択されていません。")
                            Exit Sub
                        End If
                    Else
                        SaveListBrowser()
                        ' SaveListBrowser has already shown its message; leaving here writes
                        ' nothing else and keeps the dialog open.
                        If noPath = 1 Then Exit Sub
                        PutIni("config", "BrowserSelect", "Registry", path & "\config.ini")
                    End If
                ElseIf RadioButton4.Checked Then
                    ' The label still holds its drop prompt, meaning no file was dropped or
                    ' browsed.
                    If Label1.Text = "ここにファイルをドラッグ＆ドロップするか" + vbCrLf + "参照ボタンからファイルを選択してください。" + vbCrLf + "ショートカット(.lnk)も利用可能です。" Then
                        If browser = vbNullString Then
                            MsgBox("参照先のファイルが選択されていません。")
                            Exit Sub
                        End If
                    Else
                        ' Label1.Text is written as-is; it was filled only by Load, the drop
                        ' handler or the browse dialog.
                        PutIni("config", "Browser", Label1.Text, path & "\config.ini")
                        PutIni("config", "BrowserSelect", "Files", path & "\config.ini")
                        chosenBrowser = Label1.Text
                    End If
                    br = vbNullString
                End If
            End If
        End If
        ' Both options below are written on every successful save, whichever browser branch ran.
        If RadioButton5.Checked Then
            PutIni("config", "AutoComplete", "ON", path & "\config.ini")
        Else
            PutIni("config", "AutoComplete", "OFF", path & "\config.ini")
        End If
        If RadioButton7.Checked Then
            PutIni("config", "Style", "Button", path & "\config.ini")
        Else
            PutIni("config", "Style", "CheckBox", path & "\config.ini")
        End If
        'OKボタンオブジェクトに適切な値を設定する
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Label1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Label1.DragEnter
        'ファイル以外のものがドラッグされている場合は、抜ける
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Effect stays None, so the cursor shows no drop and DragDrop is not raised.
            Return
        End If
        'コピーを行うことを通知する
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Function HasString(ByVal target As String, ByVal word As String) As Boolean
        If word = "" Then
            Return False
        End If

        ' A case-sensitive search anywhere in the string, so ".EXE" does not match ".exe".
        If target.IndexOf(word) >= 0 Then
            Return True
        End If

        Return False
    End Function
    Function ShortcutTarget(ByVal lnkfile As String) As String
        ' ドラッグ＆ドロップした ショートカット ファイルのパスが取れるようにする
        Dim shortcut As IWshRuntimeLibrary.WshShortcut = wsc.CreateShortcut(lnkfile)
        ' CreateShortcut on an existing .lnk path loads that shortcut, and TargetPath gives the
        ' file it points to.
        ShortcutTarget = shortcut.TargetPath
    End Function

    Private Sub Label1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Label1.DragDrop
        'ドロップされたすべてのファイル名を取得する
        Dim files As Object = e.Data.GetData(DataFormats.FileDrop)

        'ドロップされたものが.exeか調査する（リンク先）
        Dim file As String = files(0)
        Dim lnk As Boolean = HasString(file, ".lnk")

        If lnk Then
            'ドロップしたものをショートカットのリンク先に変換
            Dim cfile As String = Me.ShortcutTarget(file)
            ' The shortcut's target, not the .lnk itself, must contain ".exe" to be accepted.
            Dim exe As Boolean = HasString(cfile, ".exe")
            'exeのみ受け入れ。それ以外はMsgboxに怒られて終わる
            If exe Then
                Me.Label1.Text = cfile
            Else
                MsgBox("リンク先のファイルが異常です。")
            End If
        Else
            Dim exe As Boolean = HasString(file, ".exe")
            'exeのみ受け入れ。それ以外はMsgboxに怒られて終わる
            If exe Then
                Me.Label1.Text = file
            Else
                MsgBox("拡張子が異常です。")
            End If
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label1.Enabled = True
        ListBox1.Enabled = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' ダイアログインスタンスを生成
        Dim cofd As New OpenFileDialog()
        ' ファイル名
        cofd.FileName = ""
        ' 初期表示するディレクトリ名
        cofd.InitialDirectory = "C:\"
        '表示するファイルのフィルタ
        cofd.Filter = "exeファイル(*.exe)|*.exe|すべてのファイル(*.*)|*.*"
        ' [ファイルの種類]コンボボックス内の最初に選択状態となるアイテムを指定します。
        cofd.FilterIndex = 1
        ' タイトル
        cofd.Title = "開くファイルを選択してください"
        ' ダイアログを閉じる前に現在のディレクトリ名を復元するかを指定します。
        cofd.RestoreDirectory = True
        '存在しないファイルの名前を指定した場合に警告を表示するかを指定します。
        cofd.CheckFileExists = True
        '存在しないパスを指定した場合に警告を表示するかを指定します。
        cofd.CheckPathExists = True

        ' ダイアログを表示する
        If cofd.ShowDialog() = DialogResult.OK Then
            ' Button1 reads the path from Label1.Text.
            Label1.Text = cofd.FileName
            br = cofd.FileName
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            ListBox1.Enabled = True
            ' The registry is enumerated only the first time the list option is checked.
            If listFilled = 0 Then
                FillBrowserList()
                listFilled = 1
            ElseIf listFilled = 1 Then

            End If
        Else
            ' Unchecking the list option happens when RadioButton4 is checked, whose own handler
            ' enables Label1.
            ListBox1.Enabled = False
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' &H112 is WM_SYSCOMMAND and &HF060 is SC_CLOSE, so the title-bar close button and Alt+F4
        ' do nothing; the dialog closes only through Button1 or Button3.
        If m.Msg = &H112 And _
            m.WParam.ToInt32 = &HF060 Then
            '何もしない
        Else
            'それ以外のメッセージは既定の処理をする
            MyBase.WndProc(m)
        End If
    End Sub

End Class
