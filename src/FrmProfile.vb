Imports System
Imports System.ComponentModel
Imports System.Windows.Forms


''' <summary>
''' Dialog that takes a profile name and, if every character is allowed, puts a desktop shortcut to
''' this executable under that name.
''' </summary>
Public Class FrmProfile
    Private Sub FrmProfile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Clears any earlier text each time the form loads.
        TextBox1.Text = ""
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The form closes whether or not CreateShortcut returned True; only a rejected name keeps
        ' it open.
        If AllowedString(TextBox1.Text) Then
            ' For input "Work 1" this makes "Work 1.lnk" on the Desktop with the description "work
            ' 1".
            Call CreateShortcut(Application.ExecutablePath, TextBox1.Text, TextBox1.Text.ToLower)
            Me.Close()
        Else
            MsgBox("invalid string", vbCritical, Application.ProductName)
            TextBox1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Empty text returns True because the loop never runs; otherwise every character must appear
    ''' in c (letters including Ç, Ğ, İ, Ö, Ş, Ü, digits, space, _, - and .), so \, / and : are
    ''' rejected.
    ''' </summary>
    Function AllowedString(ByVal Text As String) As Boolean
        Dim c As String = "ABCÇDEFGĞHIİJKLMNOÖPQRSŞTUÜVWXYZabcçdefgğhıijklmnoöpqrsştuüvwxyz1234567890 _-."
        AllowedString = True
        For Each chr As Char In Text
            If Not c.Contains(chr) Then
                AllowedString = False
                Exit Function
            End If
        Next
    End Function

    ''' <summary>
    ''' Button2 is also the form's CancelButton, so Esc takes this path too.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Uses the late-bound WScript.Shell COM object, and any exception returns False instead of
    ''' reaching the caller.
    ''' </summary>
    Private Function CreateShortcut(ByVal TargetPath As String, ByVal TargetFileName As String, ByVal TargetExtention As String) As Boolean
        Try
            Dim WShell As Object = CreateObject("WScript.Shell")
            With WShell.CreateShortcut(My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & TargetFileName & ".lnk")
                .TargetPath = TargetPath
                .Description = TargetExtention
                ' Opens the target in a normal window.
                .WindowStyle = 1
                .Save()
            End With
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Disposes the form once it has closed, so this instance can't be shown again.
    ''' </summary>
    Private Sub Me_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Dispose()
    End Sub
End Class
