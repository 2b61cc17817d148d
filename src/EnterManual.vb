''' <summary>
''' Lets the user enter seven currency values and passes them to Form1 through its shared
''' xchangerates array, EUR through USD in slots 0 to 6; either button closes the dialog afterwards.
''' </summary>
Public Class EnterManual
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        'inputs data into main Form
        Form1.xchangerates(0) = Convert.ToDouble(EURAmount.Value)
        Form1.xchangerates(1) = Convert.ToDouble(GBPAmount.Value)
        Form1.xchangerates(2) = Convert.ToDouble(CADAmount.Value)
        Form1.xchangerates(3) = Convert.ToDouble(AUDAmount.Value)
        Form1.xchangerates(4) = Convert.ToDouble(JPYAmount.Value)
        Form1.xchangerates(5) = Convert.ToDouble(MXNAmount.Value)
        Form1.xchangerates(6) = Convert.ToDouble(USDAmount.Value)

        Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' Cancel ignores the inputs, putting 1 in every slot and setting Form1.Yes_No to False,
        ' which OK never touches.
        Form1.xchangerates(0) = 1
        Form1.xchangerates(1) = 1
        Form1.xchangerates(2) = 1
        Form1.xchangerates(3) = 1
        Form1.xchangerates(4) = 1
        Form1.xchangerates(5) = 1
        Form1.xchangerates(6) = 1
        Form1.Yes_No = False
        Close()
    End Sub
End Class
