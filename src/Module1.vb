Module Module1

    ''' <summary>
    ''' 1 when the settings dialog switched the main window's TopMost off, else 0.
    ''' </summary>
    Public wasTopMost As Integer

    ''' <summary>
    ''' The stored BrowserSelect value: "Registry" or "Files".
    ''' </summary>
    Public brselect As String

    ''' <summary>
    ''' The browser newly chosen in the settings dialog, handed to the main window.
    ''' </summary>
    Public chosenBrowser As String

End Module
