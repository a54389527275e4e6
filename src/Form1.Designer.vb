<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.検索履歴の表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.最前面で表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.詳細設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.まとめWikiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TOPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.購入奨励リストToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.現行スレToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.更新の確認ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox1.Location = New System.Drawing.Point(15, 55)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.Text = "coneco.net"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox2.Location = New System.Drawing.Point(15, 83)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.TabStop = False
        Me.CheckBox2.Text = "ベストゲート"
        Me.CheckBox2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox3.Location = New System.Drawing.Point(15, 111)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.TabStop = False
        Me.CheckBox3.Text = "価格.com"
        Me.CheckBox3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox4.Location = New System.Drawing.Point(15, 139)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.TabStop = False
        Me.CheckBox4.Text = "Amazon"
        Me.CheckBox4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox5.Location = New System.Drawing.Point(15, 167)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.TabStop = False
        Me.CheckBox5.Text = "ark"
        Me.CheckBox5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox6.Location = New System.Drawing.Point(15, 195)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox6.TabIndex = 5
        Me.CheckBox6.TabStop = False
        Me.CheckBox6.Text = "Faith"
        Me.CheckBox6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox7.Location = New System.Drawing.Point(15, 223)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox7.TabIndex = 6
        Me.CheckBox7.TabStop = False
        Me.CheckBox7.Text = "GENO"
        Me.CheckBox7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox8.Location = New System.Drawing.Point(15, 251)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox8.TabIndex = 7
        Me.CheckBox8.TabStop = False
        Me.CheckBox8.Text = "NTT-X"
        Me.CheckBox8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox9.Location = New System.Drawing.Point(15, 279)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox9.TabIndex = 8
        Me.CheckBox9.TabStop = False
        Me.CheckBox9.Text = "Oneness"
        Me.CheckBox9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox10.Location = New System.Drawing.Point(15, 307)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox10.TabIndex = 9
        Me.CheckBox10.TabStop = False
        Me.CheckBox10.Text = "PC DEPOT"
        Me.CheckBox10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox11.Location = New System.Drawing.Point(111, 55)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox11.TabIndex = 10
        Me.CheckBox11.TabStop = False
        Me.CheckBox11.Text = "Sofmap"
        Me.CheckBox11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox12.Location = New System.Drawing.Point(111, 83)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox12.TabIndex = 11
        Me.CheckBox12.TabStop = False
        Me.CheckBox12.Text = "T-ZONE"
        Me.CheckBox12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox13.Location = New System.Drawing.Point(111, 111)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox13.TabIndex = 12
        Me.CheckBox13.TabStop = False
        Me.CheckBox13.Text = "TSUKUMO"
        Me.CheckBox13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox14.Location = New System.Drawing.Point(111, 139)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox14.TabIndex = 13
        Me.CheckBox14.TabStop = False
        Me.CheckBox14.Text = "TWOTOP"
        Me.CheckBox14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox15.Location = New System.Drawing.Point(111, 167)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox15.TabIndex = 14
        Me.CheckBox15.TabStop = False
        Me.CheckBox15.Text = "USER SIDE"
        Me.CheckBox15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox16.Location = New System.Drawing.Point(111, 195)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox16.TabIndex = 15
        Me.CheckBox16.TabStop = False
        Me.CheckBox16.Text = "1's"
        Me.CheckBox16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox17.Location = New System.Drawing.Point(111, 223)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox17.TabIndex = 16
        Me.CheckBox17.TabStop = False
        Me.CheckBox17.Text = "OLIO.SPEC"
        Me.CheckBox17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox18.Location = New System.Drawing.Point(111, 251)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox18.TabIndex = 17
        Me.CheckBox18.TabStop = False
        Me.CheckBox18.Text = "クレバリー"
        Me.CheckBox18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox19.Location = New System.Drawing.Point(111, 279)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox19.TabIndex = 18
        Me.CheckBox19.TabStop = False
        Me.CheckBox19.Text = "テクノハウス"
        Me.CheckBox19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox20.Location = New System.Drawing.Point(111, 307)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox20.TabIndex = 19
        Me.CheckBox20.TabStop = False
        Me.CheckBox20.Text = "ドスパラ"
        Me.CheckBox20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem, Me.設定ToolStripMenuItem, Me.情報ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(312, 26)
        Me.MenuStrip1.TabIndex = 20
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルToolStripMenuItem
        '
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.検索履歴の表示ToolStripMenuItem, Me.終了ToolStripMenuItem})
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.ファイルToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.ファイルToolStripMenuItem.Text = "ファイル(&F)"
        '
        '検索履歴の表示ToolStripMenuItem
        '
        Me.検索履歴の表示ToolStripMenuItem.Name = "検索履歴の表示ToolStripMenuItem"
        Me.検索履歴の表示ToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.検索履歴の表示ToolStripMenuItem.Text = "検索履歴の表示(&H)"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.終了ToolStripMenuItem.Text = "終了(&X)"
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.最前面で表示ToolStripMenuItem, Me.詳細設定ToolStripMenuItem})
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(63, 22)
        Me.設定ToolStripMenuItem.Text = "設定(&O)"
        '
        '最前面で表示ToolStripMenuItem
        '
        Me.最前面で表示ToolStripMenuItem.CheckOnClick = True
        Me.最前面で表示ToolStripMenuItem.Name = "最前面で表示ToolStripMenuItem"
        Me.最前面で表示ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.最前面で表示ToolStripMenuItem.Text = "最前面で表示(&U)"
        '
        '詳細設定ToolStripMenuItem
        '
        Me.詳細設定ToolStripMenuItem.Name = "詳細設定ToolStripMenuItem"
        Me.詳細設定ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.詳細設定ToolStripMenuItem.Text = "詳細設定(&D)"
        '
        '情報ToolStripMenuItem
        '
        Me.情報ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.まとめWikiToolStripMenuItem, Me.更新の確認ToolStripMenuItem, Me.バージョン情報ToolStripMenuItem})
        Me.情報ToolStripMenuItem.Name = "情報ToolStripMenuItem"
        Me.情報ToolStripMenuItem.Size = New System.Drawing.Size(59, 22)
        Me.情報ToolStripMenuItem.Text = "情報(&I)"
        '
        'まとめWikiToolStripMenuItem
        '
        Me.まとめWikiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TOPToolStripMenuItem, Me.購入奨励リストToolStripMenuItem, Me.現行スレToolStripMenuItem})
        Me.まとめWikiToolStripMenuItem.Name = "まとめWikiToolStripMenuItem"
        Me.まとめWikiToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.まとめWikiToolStripMenuItem.Text = "まとめWiki(&W)"
        '
        'TOPToolStripMenuItem
        '
        Me.TOPToolStripMenuItem.Name = "TOPToolStripMenuItem"
        Me.TOPToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.TOPToolStripMenuItem.Text = "TOP(&T)"
        '
        '購入奨励リストToolStripMenuItem
        '
        Me.購入奨励リストToolStripMenuItem.Name = "購入奨励リストToolStripMenuItem"
        Me.購入奨励リストToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.購入奨励リストToolStripMenuItem.Text = "購入奨励リスト(&L)"
        '
        '現行スレToolStripMenuItem
        '
        Me.現行スレToolStripMenuItem.Name = "現行スレToolStripMenuItem"
        Me.現行スレToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.現行スレToolStripMenuItem.Text = "現行スレ(&B)"
        '
        '更新の確認ToolStripMenuItem
        '
        Me.更新の確認ToolStripMenuItem.Name = "更新の確認ToolStripMenuItem"
        Me.更新の確認ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.更新の確認ToolStripMenuItem.Text = "更新の確認(&K)"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報(&A)"
        '
        'CheckBox21
        '
        Me.CheckBox21.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox21.Location = New System.Drawing.Point(207, 55)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox21.TabIndex = 29
        Me.CheckBox21.TabStop = False
        Me.CheckBox21.Text = "パソコン工房"
        Me.CheckBox21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox22.Location = New System.Drawing.Point(207, 83)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox22.TabIndex = 28
        Me.CheckBox22.TabStop = False
        Me.CheckBox22.Text = "FREESIA"
        Me.CheckBox22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox23.Location = New System.Drawing.Point(207, 111)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox23.TabIndex = 27
        Me.CheckBox23.TabStop = False
        Me.CheckBox23.Text = "電脳売王"
        Me.CheckBox23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox24.Location = New System.Drawing.Point(207, 139)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox24.TabIndex = 26
        Me.CheckBox24.TabStop = False
        Me.CheckBox24.Text = "Yahoo! Shop"
        Me.CheckBox24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox25
        '
        Me.CheckBox25.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox25.Location = New System.Drawing.Point(207, 167)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox25.TabIndex = 25
        Me.CheckBox25.TabStop = False
        Me.CheckBox25.Text = "Yahoo! オク"
        Me.CheckBox25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox26.Location = New System.Drawing.Point(207, 195)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox26.TabIndex = 24
        Me.CheckBox26.TabStop = False
        Me.CheckBox26.Text = "楽天市場"
        Me.CheckBox26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'CheckBox27
        '
        Me.CheckBox27.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox27.Location = New System.Drawing.Point(207, 223)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox27.TabIndex = 23
        Me.CheckBox27.TabStop = False
        Me.CheckBox27.Text = "楽天 オク"
        Me.CheckBox27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        Me.CheckBox28.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox28.Location = New System.Drawing.Point(207, 251)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox28.TabIndex = 22
        Me.CheckBox28.TabStop = False
        Me.CheckBox28.Text = "Google"
        Me.CheckBox28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        Me.CheckBox29.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox29.Location = New System.Drawing.Point(207, 279)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox29.TabIndex = 21
        Me.CheckBox29.TabStop = False
        Me.CheckBox29.Text = "Yahoo!"
        Me.CheckBox29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        Me.CheckBox30.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox30.Location = New System.Drawing.Point(207, 307)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(90, 22)
        Me.CheckBox30.TabIndex = 20
        Me.CheckBox30.TabStop = False
        Me.CheckBox30.Text = "2ちゃんねる"
        Me.CheckBox30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(48, 29)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(249, 20)
        Me.ComboBox1.TabIndex = 22
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(157, 345)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 21)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "全選択"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(230, 345)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(67, 21)
        Me.Button2.TabIndex = 24
        Me.Button2.Text = "全解除"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(157, 372)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(140, 46)
        Me.Button3.TabIndex = 25
        Me.Button3.Text = "検索開始"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "検索"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(312, 427)
        Me.Controls.Add(Me.CheckBox21)
        Me.Controls.Add(Me.CheckBox22)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CheckBox23)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.CheckBox24)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.CheckBox25)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBox26)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.CheckBox27)
        Me.Controls.Add(Me.CheckBox28)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.CheckBox29)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox30)
        Me.Controls.Add(Me.CheckBox11)
        Me.Controls.Add(Me.CheckBox10)
        Me.Controls.Add(Me.CheckBox20)
        Me.Controls.Add(Me.CheckBox12)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox9)
        Me.Controls.Add(Me.CheckBox19)
        Me.Controls.Add(Me.CheckBox13)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.CheckBox18)
        Me.Controls.Add(Me.CheckBox14)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.CheckBox17)
        Me.Controls.Add(Me.CheckBox15)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox16)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "IYHer支援ランチャー 2.1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ファイルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents まとめWikiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TOPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 購入奨励リストToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 更新の確認ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents 検索履歴の表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 最前面で表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 詳細設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 現行スレToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
