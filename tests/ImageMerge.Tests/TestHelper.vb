Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a first start of Form1, answers to its modal windows, and pictures.
''' </summary>
Module TestHelper
    ' Form1 keeps its settings beside the running program, which here is the test runner.
    Public ReadOnly SettingPath As String = Path.Combine(Application.StartupPath, "Setting.xml")

    ''' <summary>
    ''' Shows the form as on a first start, with no Setting.xml yet.
    ''' </summary>
    Public Function StartForm(Optional ByVal f As Form1 = Nothing) As Form1
        File.Delete(SettingPath)
        If f Is Nothing Then f = New Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Once the next modal window opens, hands it to seen, then clicks its visible button with
    ''' that caption, as a user would. Stop the timer it returns when no window is to open.
    ''' </summary>
    Public Function AnswerDialog(ByVal caption As String, Optional ByVal seen As Action(Of Form) = Nothing) As Timer
        Dim ticks As Integer = 0
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ticks += 1
                               If ticks > 100 Then t.Stop()
                               For Each dialog As Form In Application.OpenForms
                                   Dim b As Button = If(dialog.Modal, FindButton(dialog, caption), Nothing)
                                   If b IsNot Nothing Then
                                       t.Stop()
                                       If seen IsNot Nothing Then seen(dialog)
                                       b.PerformClick()
                                       Return
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    Private Function FindButton(ByVal parent As Control, ByVal caption As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Visible AndAlso c.Text = caption Then Return c
            Dim inner As Button = FindButton(c, caption)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Raises a control's event the way Windows Forms does, through its protected On method.
    ''' </summary>
    Public Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        c.GetType.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, New Object() {e})
    End Sub

    Public Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim limit As Date = Now.AddSeconds(10)
        While Not condition() AndAlso Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return condition()
    End Function

    ''' <summary>
    ''' A black picture, so that every pixel of a caption stands out.
    ''' </summary>
    Public Function Picture(ByVal width As Integer, ByVal height As Integer) As Bitmap
        Dim bmp As New Bitmap(width, height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.Black)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' The pixels of a merged black picture that are not black: the caption, by position.
    ''' </summary>
    Public Function CaptionPixels(ByVal merged As Bitmap) As Dictionary(Of Point, Color)
        Dim pixels As New Dictionary(Of Point, Color)
        For y As Integer = 0 To merged.Height - 1
            For x As Integer = 0 To merged.Width - 1
                Dim p As Color = merged.GetPixel(x, y)
                If p.R > 0 OrElse p.G > 0 OrElse p.B > 0 Then pixels.Add(New Point(x, y), p)
            Next
        Next
        Return pixels
    End Function

    Public Function CaptionBounds(ByVal merged As Bitmap) As Rectangle
        Dim points As Dictionary(Of Point, Color).KeyCollection = CaptionPixels(merged).Keys
        If points.Count = 0 Then Return Rectangle.Empty
        Return Rectangle.FromLTRB(points.Min(Function(p) p.X), points.Min(Function(p) p.Y), points.Max(Function(p) p.X) + 1, points.Max(Function(p) p.Y) + 1)
    End Function
End Module
