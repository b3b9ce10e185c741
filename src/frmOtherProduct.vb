''' <summary>
''' A small form of nine paired link labels and pictures that open web pages. Clicking either
''' control of a pair opens the same page, which is chosen from the last character of the control's
''' name. StartLink opens a page only when AppHelper.testconn is True. The button closes the form.
''' </summary>
Public Class frmOtherProduct
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '此為 Windows Form 設計工具所需的呼叫。
        InitializeComponent()

    End Sub

    Private Sub MyXPButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyXPButton1.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked, LinkLabel2.LinkClicked, LinkLabel3.LinkClicked, LinkLabel4.LinkClicked, LinkLabel5.LinkClicked, LinkLabel6.LinkClicked, LinkLabel7.LinkClicked, LinkLabel8.LinkClicked, LinkLabel9.LinkClicked
        Dim lbl As System.Windows.Forms.LinkLabel = CType(sender, LinkLabel)
        ' Only the final character of the name is read, so "LinkLabel7" gives "7" and then 7; this
        ' works only while every handled control's name ends in a single digit from 1 to 9.
        Dim index As String = lbl.Name(lbl.Name.Length - 1)
        StartLink(CInt(index))
    End Sub

    ''' <summary>
    ''' This uses the same name-suffix rule as the link labels, so PictureBox4 and LinkLabel4 lead
    ''' to the same page.
    ''' </summary>
    Private Sub PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox2.Click, PictureBox3.Click, PictureBox4.Click, PictureBox5.Click, PictureBox6.Click, PictureBox7.Click, PictureBox8.Click, PictureBox9.Click
        Dim pic As System.Windows.Forms.PictureBox = CType(sender, PictureBox)
        Dim index As String = pic.Name(pic.Name.Length - 1)
        StartLink(CInt(index))
    End Sub

    Sub StartLink(ByVal index As Integer)
        ' When the flag is False the click does nothing, and no message is shown.
        If AppHelper.testconn = False Then
        Else
            ' Any index outside 1 to 9 matches no case, so nothing opens.
            Select Case index
                Case 1
                    System.Diagnostics.Process.Start("http://ecommerce-builder.example/")
                Case 2
                    System.Diagnostics.Process.Start("http://inventory-assistant.example/")
                Case 3
                    System.Diagnostics.Process.Start("http://inventory-assistant.example/")
                Case 4
                    System.Diagnostics.Process.Start("http://online-store.example/")
                Case 5
                    System.Diagnostics.Process.Start("http://mail-forward.example/")
                Case 6
                    System.Diagnostics.Process.Start("http://pos-counter.example/")
                Case 7
                    System.Diagnostics.Process.Start("http://tech-forum.example/")
                Case 8
                    System.Diagnostics.Process.Start("http://ec-forum.example/")
                Case 9
                    System.Diagnostics.Process.Start("http://love-story.example/")
            End Select
        End If
    End Sub

End Class
