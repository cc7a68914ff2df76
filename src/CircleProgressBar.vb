''' <summary>
''' Round download gauge: an arc filled to Value percent, with the number in Num and "%" in Unit.
''' </summary>
Public Class CircleProgressBar
    Inherits UserControl

    ''' <summary>
    ''' Shows the clamped value as text. OnPaint repositions it on every repaint, so the layout
    ''' follows resizes.
    ''' </summary>
    Public Num As New Label With {.Text = "0", .AutoSize = True, .BackColor = Color.Transparent}
    Public Unit As New Label With {.Text = "%", .AutoSize = True, .BackColor = Color.Transparent}
    Private myValue As Integer

    Public Sub New()
        DoubleBuffered = True
        Controls.Add(Num)
        Controls.Add(Unit)
    End Sub

    Public Property Value As Integer
        Get
            Return myValue
        End Get
        Set(ByVal v As Integer)
            ' Out-of-range values are clamped rather than rejected: 150 stores 100, and -5 stores
            ' 0.
            myValue = Math.Max(0, Math.Min(100, v))
            Num.Text = myValue.ToString
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' The ring width is a tenth of the shorter side, with a minimum of 1. For example, a
        ' 200x120 control gives 12.
        Dim w As Integer = Math.Max(Math.Min(Width, Height) \ 10, 1)
        ' The square is inset by the ring width on each side so the stroke stays inside the
        ' control. For 200x120 it is at (12,12) and 96 wide.
        Dim r As New Rectangle(w, w, Math.Min(Width, Height) - 2 * w, Math.Min(Width, Height) - 2 * w)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Using back As New Pen(Color.LightGray, w), fore As New Pen(Color.SteelBlue, w)
            e.Graphics.DrawEllipse(back, r)
            ' The arc starts at 12 o'clock. Integer division truncates the sweep, so 33 gives 118
            ' degrees.
            e.Graphics.DrawArc(fore, r, -90, myValue * 360 \ 100)
        End Using
        ' Centres Num and Unit together as one pair. Unit then sits to the right of Num, with
        ' their bottom edges aligned.
        Num.Location = New Point(r.Left + (r.Width - Num.Width - Unit.Width) \ 2, r.Top + (r.Height - Num.Height) \ 2)
        Unit.Location = New Point(Num.Right, Num.Bottom - Unit.Height)
    End Sub
End Class
