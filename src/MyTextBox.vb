' =============================================================================================================
'   MYTEXTBOX
' =============================================================================================================

''' <summary>
''' A text box that holds a number limited to MinValue..MaxValue. The Up and Down arrow keys step it by
''' ArrowsIncrement and the mouse wheel by Increment. It has no border of its own: it draws a
''' rectangle and a shadow around itself on its parent.
''' </summary>
Friend Class MyTextBox
    Inherits TextBox

    Private _NumericValue As Single
    Private _MinValue As Single
    Private _MaxValue As Single = 100
    Private _RoundingStep As Single
    Private _SuppressZeros As Boolean
    Private _ArrowsIncrement As Single = 1
    Private _Increment As Single = 1
    Private _BackColor_Over As Color
    Private _RectangleColor As Color
    Private _RectangleStyle As ButtonBorderStyle
    Private _ShadowColor As Color

    Private BackColor_Normal As Color
    Private MouseIsOver As Boolean
    Private WithEvents ParentControl As Control

    ' ==========================================================================================
    '   VALUE
    ' ==========================================================================================

    ''' <summary>
    ''' The number that the text shows, rounded to RoundingStep and limited to MinValue..MaxValue.
    ''' Setting it shows it in the text.
    ''' </summary>
    Property NumericValue() As Single
        Get
            Return _NumericValue
        End Get
        Set(ByVal Value As Single)
            _NumericValue = LimitValue(Value)
            ShowValue()
        End Set
    End Property

    Property NumericValueInteger() As Int32
        Get
            Return CInt(_NumericValue)
        End Get
        Set(ByVal Value As Int32)
            NumericValue = Value
        End Set
    End Property

    Property MinValue() As Single
        Get
            Return _MinValue
        End Get
        Set(ByVal Value As Single)
            _MinValue = Value
        End Set
    End Property

    Property MaxValue() As Single
        Get
            Return _MaxValue
        End Get
        Set(ByVal Value As Single)
            _MaxValue = Value
        End Set
    End Property

    ''' <summary>
    ''' When not 0, the number is rounded to a multiple of it.
    ''' </summary>
    Property RoundingStep() As Single
        Get
            Return _RoundingStep
        End Get
        Set(ByVal Value As Single)
            _RoundingStep = Value
        End Set
    End Property

    ''' <summary>
    ''' Shows the number with no trailing zeros: "103", not "103.000".
    ''' </summary>
    Property SuppressZeros() As Boolean
        Get
            Return _SuppressZeros
        End Get
        Set(ByVal Value As Boolean)
            _SuppressZeros = Value
            ShowValue()
        End Set
    End Property

    Property ArrowsIncrement() As Single
        Get
            Return _ArrowsIncrement
        End Get
        Set(ByVal Value As Single)
            _ArrowsIncrement = Value
        End Set
    End Property

    Property Increment() As Single
        Get
            Return _Increment
        End Get
        Set(ByVal Value As Single)
            _Increment = Value
        End Set
    End Property

    Private Function LimitValue(ByVal Value As Single) As Single
        If _RoundingStep <> 0 Then Value = CSng(Math.Round(Value / _RoundingStep) * _RoundingStep)
        If Value < _MinValue Then Value = _MinValue
        If Value > _MaxValue Then Value = _MaxValue
        Return Value
    End Function

    Private Sub ShowValue()
        If _SuppressZeros Then
            Text = _NumericValue.ToString("0.###")
        Else
            Text = _NumericValue.ToString("0.000")
        End If
    End Sub

    ''' <summary>
    ''' The number is taken from the text before TextChanged is raised, so the handlers already read
    ''' the new number. An empty or non-numeric text keeps the last number.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        Dim Value As Single
        If Single.TryParse(Text, Value) Then _NumericValue = LimitValue(Value)
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        ShowValue()
        MyBase.OnLostFocus(e)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            NumericValue += _ArrowsIncrement
            e.Handled = True
        ElseIf e.KeyCode = Keys.Down Then
            NumericValue -= _ArrowsIncrement
            e.Handled = True
        End If
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnMouseWheel(ByVal e As System.Windows.Forms.MouseEventArgs)
        NumericValue += Math.Sign(e.Delta) * _Increment
        MyBase.OnMouseWheel(e)
    End Sub

    ' ==========================================================================================
    '   LOOK
    ' ==========================================================================================

    ''' <summary>
    ''' The back colour while the mouse is over the box.
    ''' </summary>
    Property BackColor_Over() As Color
        Get
            Return _BackColor_Over
        End Get
        Set(ByVal Value As Color)
            _BackColor_Over = Value
        End Set
    End Property

    Property RectangleColor() As Color
        Get
            Return _RectangleColor
        End Get
        Set(ByVal Value As Color)
            _RectangleColor = Value
        End Set
    End Property

    Property RectangleStyle() As ButtonBorderStyle
        Get
            Return _RectangleStyle
        End Get
        Set(ByVal Value As ButtonBorderStyle)
            _RectangleStyle = Value
        End Set
    End Property

    Property ShadowColor() As Color
        Get
            Return _ShadowColor
        End Get
        Set(ByVal Value As Color)
            _ShadowColor = Value
        End Set
    End Property

    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)
        If Not MouseIsOver Then
            MouseIsOver = True
            BackColor_Normal = BackColor
            BackColor = _BackColor_Over
        End If
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        If MouseIsOver Then
            MouseIsOver = False
            BackColor = BackColor_Normal
        End If
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnParentChanged(ByVal e As System.EventArgs)
        ParentControl = Parent
        MyBase.OnParentChanged(e)
    End Sub

    ''' <summary>
    ''' Draws the rectangle two pixels outside the box, and the shadow just outside the rectangle's
    ''' right and bottom edges.
    ''' </summary>
    Private Sub ParentControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ParentControl.Paint
        Dim r As Rectangle = Bounds
        r.Inflate(2, 2)
        ControlPaint.DrawBorder(e.Graphics, r, _RectangleColor, _RectangleStyle)
        Using p As New Pen(_ShadowColor)
            e.Graphics.DrawLine(p, r.Left + 1, r.Bottom, r.Right, r.Bottom)
            e.Graphics.DrawLine(p, r.Right, r.Top + 1, r.Right, r.Bottom)
        End Using
    End Sub

End Class
