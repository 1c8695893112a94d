' Stand-in for the ColorSlider control (MB.Controls): a working horizontal slider with the
' colour, size and range members that the program's designer and code set. Dragging or clicking
' moves the thumb and raises Scroll with a ScrollEventArgs.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.MB.Controls

    Public Class ColorSlider
        Inherits Control

        Public Enum ColorSchemas
            PerlBlueGreen
            PerlRedCoral
            PerlGold
            PerlRoyalColors
        End Enum

        Public Event Scroll As ScrollEventHandler

        Private _value, _minimum As Integer
        Private _maximum As Integer = 100
        Private _dragging As Boolean

        Public Property ColorSchema As ColorSchemas = ColorSchemas.PerlGold
        Public Property BarInnerColor As Color = Color.Yellow
        Public Property BarOuterColor As Color = Color.GreenYellow
        Public Property BarPenColor As Color = Color.Gold
        Public Property ElapsedInnerColor As Color = Color.DimGray
        Public Property ElapsedOuterColor As Color = Color.DimGray
        Public Property ThumbInnerColor As Color = Color.DimGray
        Public Property ThumbOuterColor As Color = Color.Gray
        Public Property ThumbPenColor As Color = Color.Black
        Public Property BorderRoundRectSize As Size = New Size(8, 8)
        Public Property ThumbRoundRectSize As Size = New Size(8, 8)
        Public Property ThumbSize As Integer = 10
        ''' <summary>
        ''' LargeChange and SmallChange are only stored here, since this stub handles no keys or
        ''' mouse wheel, whereas the library's slider steps its Value by them.
        ''' </summary>
        Public Property LargeChange As UInteger = 5
        Public Property SmallChange As UInteger = 1

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Minimum As Integer
            Get
                Return _minimum
            End Get
            Set(value As Integer)
                _minimum = value
                If _maximum < value Then _maximum = value
                Me.Value = _value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(value As Integer)
                _maximum = Math.Max(value, _minimum)
                Me.Value = _value
            End Set
        End Property

        ''' <summary>The thumb's place, kept between Minimum and Maximum.</summary>
        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                _value = Math.Max(_minimum, Math.Min(_maximum, value))
                Invalidate()
            End Set
        End Property

        Private Function ValueAt(x As Integer) As Integer
            Dim track As Integer = Math.Max(1, Width - ThumbSize)
            Return _minimum + CInt(Math.Round((x - ThumbSize / 2) / track * (_maximum - _minimum)))
        End Function

        Private Sub MoveTo(x As Integer, type As ScrollEventType)
            Value = ValueAt(x)
            RaiseEvent Scroll(Me, New ScrollEventArgs(type, _value))
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Exit Sub
            _dragging = True
            MoveTo(e.X, ScrollEventType.ThumbTrack)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _dragging Then MoveTo(e.X, ScrollEventType.ThumbTrack)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If Not _dragging Then Exit Sub
            _dragging = False
            MoveTo(e.X, ScrollEventType.EndScroll)
        End Sub

        ''' <summary>
        ''' Draws flat fills from the inner colours and the thumb pen only, ignoring the outer
        ''' colours and round-rect sizes that the library's slider paints with.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim mid As Integer = Height \ 2
            Dim span As Integer = Math.Max(1, _maximum - _minimum)
            Dim thumbX As Integer = CInt((Width - ThumbSize) * (_value - _minimum) / span)
            Using bar As New SolidBrush(BarInnerColor), elapsed As New SolidBrush(ElapsedInnerColor),
                  thumb As New SolidBrush(ThumbInnerColor), pen As New Pen(ThumbPenColor)
                e.Graphics.FillRectangle(bar, 0, mid - 2, Width, 4)
                e.Graphics.FillRectangle(elapsed, 0, mid - 2, thumbX, 4)
                e.Graphics.FillRectangle(thumb, thumbX, 0, ThumbSize, Height - 1)
                e.Graphics.DrawRectangle(pen, thumbX, 0, ThumbSize - 1, Height - 1)
            End Using
        End Sub
    End Class

End Namespace
