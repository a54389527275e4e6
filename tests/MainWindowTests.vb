Imports System.IO
Imports IYHer支援ランチャー

Public Class MainWindowTests
    Inherits Launcher

    <Fact>
    Public Sub FirstStartWritesTheDefaultsAndDetectsTheBrowser()
        Start()

        Assert.Equal("ON", Ini("AutoComplete"))
        Assert.Equal("False", Ini("TopMost"))
        Assert.Equal("Button", Ini("Style"))
        Assert.Equal(DefaultBrowser, Ini("Browser"))
        Assert.Equal("Registry", Ini("BrowserSelect"))
        Assert.Equal(AutoCompleteMode.SuggestAppend, Main.ComboBox1.AutoCompleteMode)
    End Sub

End Class
