''' <summary>
''' Holds a display text, a separate string value and a brush, all set only in the constructor and
''' read through read-only properties, so list controls show the text.
''' </summary>
Public Class MyListItem
    Private mText As String
    Private mValue As String
    Private mBrush As System.Drawing.Brush

    ''' <summary>
    ''' The brush field keeps the caller's own Brush object rather than a copy, so disposing it
    ''' elsewhere also affects this item.
    ''' </summary>
    Public Sub New(ByVal pText As String, ByVal pValue As String, ByRef brush As System.Drawing.Brush)
        Me.mText = pText
        Me.mValue = pValue
        Me.mBrush = brush
    End Sub

    Public ReadOnly Property Text() As String
        Get
            Return Me.mText
        End Get
    End Property

    Public ReadOnly Property brush() As System.Drawing.Brush
        Get
            Return Me.mBrush
        End Get
    End Property

    Public ReadOnly Property Value() As String
        Get
            Return Me.mValue
        End Get
    End Property

    ' This is used by list controls to display the Text property by default.
    Public Overrides Function ToString() As String
        Return Me.mText
    End Function
End Class
