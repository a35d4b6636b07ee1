''' <summary>
''' Pairs a display text with an arbitrary value. ToString returns only Text, so controls that show
''' items through ToString display the text while Wert carries the associated value.
''' </summary>
Friend Class CItem

    Private mWert As Object
    Private mText As String

    Friend Property Wert As Object
        Get
            Return mWert
        End Get
        Set(value As Object)
            mWert = value
        End Set
    End Property

    Friend Property Text As String
        Get
            Return mText
        End Get
        Set(value As String)
            mText = value
        End Set
    End Property

    Friend Sub New()

    End Sub

    Friend Sub New(parText As String)
        Me.New()

        Me.Text = parText
    End Sub

    Friend Sub New(parText As String, parWert As Object)
        Me.New(parText)

        Me.Wert = parWert
    End Sub

    Public Overrides Function ToString() As String

        ' Returns Nothing when no text was set.
        Return mText
    End Function

End Class
