' The pass code dialog. The maker's pass code check is not in these files, so this dialog stands in
' for it by refusing every pass code: OK closes it with a Result other than OK, and Form1_Load then
' closes the program as it does on Cancel.
Public Class Form2
    Public Result As DialogResult = DialogResult.Cancel

    ''' <summary>
    ''' Shows the code that the user sends to the maker for a pass code.
    ''' </summary>
    Public Sub ViewCode(code As String)
        txtCode.Text = code
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Result = DialogResult.Abort
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Result = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
