' Stand-in for the Windows Script Host object model (IWshRuntimeLibrary, a COM library that is not to be
' had here): only what the launcher calls, reading an existing shortcut (.lnk, Shell Link binary format).

Imports System.IO
Imports System.Text

Public Class WshShellClass

    ''' <summary>
    ''' Opens the existing shortcut file at path.
    ''' </summary>
    Public Function CreateShortcut(ByVal path As String) As WshShortcut
        Return New WshShortcut(File.ReadAllBytes(path))
    End Function

End Class

Public Class WshShortcut

    Private ReadOnly target As String = ""

    ''' <summary>
    ''' Reads the target's local path: after the 76-byte header comes the ID list when LinkFlags bit 0 is
    ''' set, then LinkInfo when bit 1 is set, whose local base path is a NUL-terminated string.
    ''' </summary>
    Friend Sub New(ByVal data As Byte())
        Dim flags As Integer = BitConverter.ToInt32(data, 20)
        Dim pos As Integer = 76
        If (flags And 1) <> 0 Then pos += 2 + BitConverter.ToUInt16(data, pos)
        If (flags And 2) = 0 Then Return
        Dim infoFlags As Integer = BitConverter.ToInt32(data, pos + 8)
        If (infoFlags And 1) = 0 Then Return
        Dim start As Integer = pos + BitConverter.ToInt32(data, pos + 16)
        Dim finish As Integer = Array.IndexOf(data, CByte(0), start)
        target = Encoding.Default.GetString(data, start, finish - start)
    End Sub

    Public ReadOnly Property TargetPath() As String
        Get
            Return target
        End Get
    End Property

End Class
