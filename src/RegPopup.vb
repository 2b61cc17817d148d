''' <summary>
''' Shows a dialog whose first button starts disabled until Timer1's first tick after load enables
''' it, and which then closes the form. The second button opens a web address with the default
''' handler, showing a connection message if starting that process throws.
''' </summary>
Public Class RegPopup
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Button1.Enabled = True

    End Sub

    Private Sub Popup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Timer1.Enabled = True
        Timer1.Start()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim MyProcess As System.Diagnostics.Process

        Try


            MyProcess = System.Diagnostics.Process.Start("http://www.checkbook-vendor.example")

        Catch ex As Exception
            MsgBox("Error Detected.Check Your Internet Connection.")

        End Try


    End Sub
End Class
