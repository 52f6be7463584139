''' <summary>
''' Holds a position, a color and a current flag as mutable values, with no range or null checks.
''' </summary>
Friend Class cblPointer

    Private _pPos As Single
    Private _pColor As Color
    Private _pIsCurr As Boolean

    ''' <summary>
    ''' Assigns through the properties rather than the fields, so any check later added to a setter
    ''' also runs on construction.
    ''' </summary>
    Sub New(ByVal pt As Single, ByVal c As Color, ByVal IsCurr As Boolean)
        Me.pPos = pt
        Me.pColor = c
        Me.pIsCurr = IsCurr
    End Sub
    Property pPos() As Single
        Get
            Return _pPos
        End Get
        Set(ByVal Value As Single)
            _pPos = Value
        End Set
    End Property
    Property pColor() As Color
        Get
            Return _pColor
        End Get
        Set(ByVal Value As Color)
            _pColor = Value
        End Set
    End Property
    Property pIsCurr() As Boolean
        Get
            Return _pIsCurr
        End Get
        Set(ByVal Value As Boolean)
            _pIsCurr = Value
        End Set
    End Property

End Class
