Namespace UI
    ''' <summary>
    ''' A bar filled in ProcessColor by (Value - MinValue) / (MaxValue - MinValue); with ValueVisible
    ''' the percentage is drawn as text in its middle.
    ''' </summary>
    Public Class CustomProgressbar
        Inherits Control

        Private _Value As Double = 0
        Public Property MinValue As Double = 0
        Public Property MaxValue As Double = 100
        Public Property ProcessColor As Color = Color.Green
        Public Property ValueVisible As Boolean = True

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Value As Double
            Get
                Return _Value
            End Get
            Set(value As Double)
                _Value = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' 0 to 1; a bar without range (MaxValue = MinValue) counts as empty.
        ''' </summary>
        Private ReadOnly Property Anteil As Double
            Get
                If MaxValue = MinValue Then Return 0
                Return Math.Max(0, Math.Min(1, (_Value - MinValue) / (MaxValue - MinValue)))
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            Using Pinsel As New SolidBrush(ProcessColor)
                e.Graphics.FillRectangle(Pinsel, 0, 0, CInt(Width * Anteil), Height)
            End Using
            If ValueVisible Then
                TextRenderer.DrawText(e.Graphics, CInt(Anteil * 100).ToString & " %", Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub
    End Class
End Namespace
