''' <summary>
''' Asks the user to confirm. returnClick is 1 after Okay and 2 after Cancel or Escape.
''' </summary>
Public Class frmError
    ''' <summary>
    ''' This is Shared, so callers read it after ShowDialog returns. Closing the form any other way
    ''' leaves the value from the last close.
    ''' </summary>
    Public Shared returnClick As Integer

    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            ' Marking the key handled stops Escape from being processed further once the form has
            ' answered it.
            e.Handled = True
            returnClick = 2
            Me.Close()
        End If
    End Sub

    Private Sub btnOkay_Click(sender As Object, e As EventArgs) Handles btnOkay.Click
        returnClick = 1
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        returnClick = 2
        Me.Close()
    End Sub

    Private Sub frmError_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
    End Sub
End Class
