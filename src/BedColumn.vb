''' <summary>
''' Holds one column of the bed grid, its Length and its Index. The constructor takes only the
''' length, so Index stays 0 until set through its property.
''' </summary>
Public Class BedColumn

    Private intIndex As Integer
    Private intLength As Integer

    Sub New(pLength As Integer)

        intLength = pLength

    End Sub

    Public Property Length() As Integer
        Get
            Return intLength
        End Get
        Set(value As Integer)
            intLength = value
        End Set
    End Property

    Public Property Index() As Integer
        Get
            Return intIndex
        End Get
        Set(value As Integer)
            intIndex = value
        End Set
    End Property

End Class
