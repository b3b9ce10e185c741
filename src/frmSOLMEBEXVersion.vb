''' <summary>
''' The About box: the program's name and version, closed by its button.
''' </summary>
Public Class frmSOLMEBEXVersion
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '此為 Windows Form 設計工具所需的呼叫。
        InitializeComponent()

    End Sub

    Private Sub MyXPButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyXPButton1.Click
        Me.Close()
    End Sub

End Class
