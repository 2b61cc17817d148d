''' <summary>
''' Collects a user name and password: OK copies both boxes into fields and clears IfCancel before
''' closing, and Cancel sets it; callers read GetUser and GetPass after the dialog closes.
''' </summary>
Public Class LoginForm1

    ' The answers stay readable after the dialog has closed.
    Private strUser As String = ""
    Private strPass As String = ""
    ''' <summary>
    ''' Starts True, so closing the window any other way counts as a cancel.
    ''' </summary>
    Public IfCancel As Boolean = True

    Public Function GetUser() As String
        Return strUser
    End Function

    Public Function GetPass() As String
        Return strPass
    End Function

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        strUser = UsernameTextBox.Text
        strPass = PasswordTextBox.Text
        IfCancel = False
        Me.Close()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        IfCancel = True
        Me.Close()
    End Sub

End Class
