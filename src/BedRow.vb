''' <summary>
''' Holds one row of the bed grid, its Width and its Index. The constructor takes only the width, so
''' Index stays 0 until set through its property.
''' </summary>
Public Class BedRow

    Private intIndex As Integer
    Private intWidth As Integer

    Sub New(pWidth As Integer)

        intWidth = pWidth

    End Sub

    Public Property Width() As Integer
        Get
            Return intWidth
        End Get
        Set(value As Integer)
            intWidth = value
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
