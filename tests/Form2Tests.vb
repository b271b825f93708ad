''' <summary>
''' Checks that OK never yields an OK Result, whatever the pass code, and that Cancel yields Cancel.
''' </summary>
Public Class Form2Tests
    <Fact>
    Public Sub PassCodeIsRefused()
        Dim f As New Form2
        f.ViewCode("code")
        f.txtPass.Text = "1234"
        Run(f, "btnOK_Click")
        Assert.NotEqual(DialogResult.OK, f.Result)
        Run(f, "btnCancel_Click")
        Assert.Equal(DialogResult.Cancel, f.Result)
    End Sub
End Class
