' Stand-in for the Windows Script Host's COM object WScript.Shell, which Mono does not have:
' CreateObject("WScript.Shell") makes this class. Only CreateShortcut is here (FrmProfile's use):
' its Save writes a Windows shortcut file (.lnk) holding the target and the description.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

<ProgId("WScript.Shell")>
Public Class WScriptShell
    Public Function CreateShortcut(path As String) As WshShortcut
        Return New WshShortcut With {.FullName = path}
    End Function
End Class

Public Class WshShortcut
    Public Property FullName As String
    Public Property TargetPath As String = ""
    Public Property Description As String = ""
    Public Property WindowStyle As Integer = 1

    ''' <summary>
    ''' Writes the shell link: its header, then the description and the target as its name and
    ''' relative-path strings (Unicode).
    ''' </summary>
    Public Sub Save()
        Using writer As New BinaryWriter(File.Create(FullName))
            writer.Write(&H4C)
            writer.Write(New Guid("00021401-0000-0000-C000-000000000046").ToByteArray())
            writer.Write(&H4 Or &H8 Or &H80)       ' HasName, HasRelativePath, IsUnicode
            writer.Write(New Byte(4 + 3 * 8 + 4 + 4 - 1) {})  ' attributes, three times, size, icon index
            writer.Write(WindowStyle)
            writer.Write(New Byte(2 + 2 + 4 + 4 - 1) {})  ' hot key and reserved
            For Each value In {Description, TargetPath}
                writer.Write(CUShort(value.Length))
                writer.Write(Encoding.Unicode.GetBytes(value))
            Next
        End Using
    End Sub
End Class
