Public Class frmUpdate
    Public Shared returnClick As Integer 'if returnClick = 1, user clicked print, else = 2, user clicked cancel


    ''' <summary>
    ''' Escape closes as Cancel does, setting returnClick to 2.
    ''' </summary>
    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
            returnClick = 2
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub btnPrintReport_Click(sender As Object, e As EventArgs) Handles btnPrintReport.Click
        returnClick = 1 'set return value
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        returnClick = 2
        Me.Close()
    End Sub

    Private Sub frmUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' StartPosition is Manual, so this pins the prompt to the top-left corner.
        Me.Location = New Point(0, 0)
    End Sub
End Class
