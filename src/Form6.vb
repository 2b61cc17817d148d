''' <summary>
''' Shows a picture and label while values on Form1 are refreshed, then closes itself. On Shown it
''' sets Form1.frv back to white, reveals its controls and repaints before calling
''' Form1.ImportCurrency. It then copies seven values into Form1's text boxes, taking them from the
''' source that matches Form1.DefaultCurrency. If any step throws, every box falls back to 1 and frv
''' shows the exception text on a light yellow background.
''' </summary>
Public Class Form6

    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Shown is raised after the form is first displayed, so the picture and label can be drawn
    ''' before the work begins.
    ''' </summary>
    Private Sub Form6_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Form1.frv.BackColor = Color.White
            PictureBox1.Show()
            Label1.Show()
            ' Forces an immediate repaint; ImportCurrency runs synchronously on this thread, so
            ' without this the controls might stay undrawn until the handler returns.
            Me.Update()
            Form1.ImportCurrency()
            ' The name must match one of these literals exactly. Each case copies positions 0
            ' through 6 in the same order into fuj, ful, fun, fup, fur, fut and fuv.
            Select Case Form1.DefaultCurrency
                Case "Euro"
                    Form1.fuj.Text = Form1.gs(0)
                    Form1.ful.Text = Form1.gs(1)
                    Form1.fun.Text = Form1.gs(2)
                    Form1.fup.Text = Form1.gs(3)
                    Form1.fur.Text = Form1.gs(4)
                    Form1.fut.Text = Form1.gs(5)
                    Form1.fuv.Text = Form1.gs(6)
                Case "British Pound"
                    Form1.fuj.Text = Form1.gt(0)
                    Form1.ful.Text = Form1.gt(1)
                    Form1.fun.Text = Form1.gt(2)
                    Form1.fup.Text = Form1.gt(3)
                    Form1.fur.Text = Form1.gt(4)
                    Form1.fut.Text = Form1.gt(5)
                    Form1.fuv.Text = Form1.gt(6)
                Case "Canadian Dollar"
                    Form1.fuj.Text = Form1.B2AAA(0)
                    Form1.ful.Text = Form1.B2AAA(1)
                    Form1.fun.Text = Form1.B2AAA(2)
                    Form1.fup.Text = Form1.B2AAA(3)
                    Form1.fur.Text = Form1.B2AAA(4)
                    Form1.fut.Text = Form1.B2AAA(5)
                    Form1.fuv.Text = Form1.B2AAA(6)
                Case "Australian Dollar"
                    Form1.fuj.Text = Form1.gu(0)
                    Form1.ful.Text = Form1.gu(1)
                    Form1.fun.Text = Form1.gu(2)
                    Form1.fup.Text = Form1.gu(3)
                    Form1.fur.Text = Form1.gu(4)
                    Form1.fut.Text = Form1.gu(5)
                    Form1.fuv.Text = Form1.gu(6)
                Case "Japanese Yen"
                    Form1.fuj.Text = Form1.gv(0)
                    Form1.ful.Text = Form1.gv(1)
                    Form1.fun.Text = Form1.gv(2)
                    Form1.fup.Text = Form1.gv(3)
                    Form1.fur.Text = Form1.gv(4)
                    Form1.fut.Text = Form1.gv(5)
                    Form1.fuv.Text = Form1.gv(6)
                Case "Mexican Peso"
                    Form1.fuj.Text = Form1.gw(0)
                    Form1.ful.Text = Form1.gw(1)
                    Form1.fun.Text = Form1.gw(2)
                    Form1.fup.Text = Form1.gw(3)
                    Form1.fur.Text = Form1.gw(4)
                    Form1.fut.Text = Form1.gw(5)
                    Form1.fuv.Text = Form1.gw(6)
                Case "US Dollar"
                    Form1.fuj.Text = Form1.gr(0)
                    Form1.ful.Text = Form1.gr(1)
                    Form1.fun.Text = Form1.gr(2)
                    Form1.fup.Text = Form1.gr(3)
                    Form1.fur.Text = Form1.gr(4)
                    Form1.fut.Text = Form1.gr(5)
                    Form1.fuv.Text = Form1.gr(6)
                Case Else
                    ' Any other name, including an empty one, writes the integer 1 into every box,
                    ' where it is converted to the text "1".
                    Form1.fuj.Text = 1
                    Form1.ful.Text = 1
                    Form1.fun.Text = 1
                    Form1.fup.Text = 1
                    Form1.fur.Text = 1
                    Form1.fut.Text = 1
                    Form1.fuv.Text = 1
            End Select
            ' The form closes on both the success and the error path.
            Me.Close()
        Catch ex As Exception
            ' Covers exceptions from ImportCurrency as well as any failed copy. Boxes filled
            ' before the failure are also overwritten with 1, so no mix of old and new values
            ' remains.
            Form1.fuj.Text = 1
            Form1.ful.Text = 1
            Form1.fun.Text = 1
            Form1.fup.Text = 1
            Form1.fur.Text = 1
            Form1.fut.Text = 1
            Form1.fuv.Text = 1
            ' This yellow marker stays until the next run resets frv to white at the start of
            ' Shown.
            Form1.frv.BackColor = Color.LightYellow
            Form1.frv.Text = "Unknown Error Detected. " & ex.ToString
            Me.Close()
        End Try
    End Sub
End Class
