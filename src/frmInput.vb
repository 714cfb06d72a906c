Public Class frmInput

    'Read by clsLogic.Reply
    Public value As Integer = 0
    Public PFX64 As String
    Public Drive As String
    Public XP As String
    Public PFXP As String
    Public WXP As String

    Private Sub frmInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'The root of the current drive, with its trailing separator
        Drive = Path.GetPathRoot(Environment.CurrentDirectory)
        PFX64 = Drive & "Program Files (x86)"
        WXP = Drive & "Program Files\"
        'XP and PFXP are equal exactly when the plain Program Files folder exists
        XP = "Yes"
        PFXP = If(Directory.Exists(Drive & "Program Files"), "Yes", "No")
    End Sub

    Private Sub txtInput_KeyDown(sender As Object, e As KeyEventArgs) Handles txtInput.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            clsLogic.Reply()
            txtInput.Clear()
        End If
    End Sub

End Class
