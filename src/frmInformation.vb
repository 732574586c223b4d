''' <summary>
''' Shows lblInformation's message with one Okay button; Escape closes it too.
''' </summary>
Public Class frmInformation

    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub btnOkay_Click(sender As Object, e As EventArgs) Handles btnOkay.Click
        Me.Close()
    End Sub

    Private Sub frmInformation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
    End Sub
End Class

''' <summary>
''' The change due after a cash sale: the same message box as frmInformation.
''' </summary>
Public Class frmChangeDue
    Inherits frmInformation
End Class
