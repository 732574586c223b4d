' Holds the field side of a Windows Forms window: designer-held controls, including buttons named
' for keypad digits, a decimal point, cash and dollar amounts, plus a text box, alongside plain
' fields for amounts, notes, IDs and a thread reference. The constructor builds the controls, and
' Dispose releases the component container before the base form cleans up.
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Dispose checks this container for Nothing before releasing it.
    ''' </summary>
    Dim components As System.ComponentModel.IContainer
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
    Friend WithEvents btn10Dollars_i As System.Windows.Forms.Button
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents btn5Dollars_i As System.Windows.Forms.Button
    Friend WithEvents btnCash_i As System.Windows.Forms.Button
    Friend WithEvents lblAlreadyPaid_i As System.Windows.Forms.TextBox
    Friend WithEvents btn_Dot_i As System.Windows.Forms.Button
    Friend WithEvents btn_0_i As System.Windows.Forms.Button
    Friend WithEvents btn_3_i As System.Windows.Forms.Button
    Friend WithEvents btn_8_i As System.Windows.Forms.Button
    Friend WithEvents btn_2_i As System.Windows.Forms.Button
    Friend WithEvents btn_9_i As System.Windows.Forms.Button
    Friend WithEvents btn_1_i As System.Windows.Forms.Button
    Friend WithEvents btn_4_i As System.Windows.Forms.Button
    Friend WithEvents btn_6_i As System.Windows.Forms.Button
    Friend WithEvents btn_5_i As System.Windows.Forms.Button
    Dim isOpen As Integer = 0
    Dim loopThread As System.Threading.Thread
    Dim storeID As Integer = 0


    Dim theIndex_OnlineLogs As Integer


    Dim idForBox1 As Integer
    Dim idForBox2 As Integer
    Dim idForBox3 As Integer
    Dim idForBox4 As Integer
    Dim note1 As String = String.Empty
    Dim note2 As String = String.Empty
    Dim note3 As String = String.Empty
    Dim note4 As String = String.Empty

    Dim AmountEntered_i As Double

    Dim theLabel_i As String = ""
    Dim DotEntered_i As Integer = 0
    Dim orderTotal_i As Double
    Private boxID As Integer

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents control fields are assigned before
    ''' other code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit dispose, where disposing is
            ' True, and only when the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
