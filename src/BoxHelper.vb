' Permet de stocker les dimensions et la position d'une case (ou autre) dans la matrice
Public Class BoxHelper

    ''' <summary>
    ''' Top-left corner of the box in pixels, which isInTheBox uses as the origin of both ranges.
    ''' </summary>
    Private intXInPixel As Integer
    Private intYInPixel As Integer
    ''' <summary>
    ''' Stored and returned only; nothing here reads it.
    ''' </summary>
    Private strLabel As String

    ''' <summary>
    ''' Horizontal extent (Length) and vertical extent (Width) in pixels, added to XInPixel and
    ''' YInPixel respectively by isInTheBox.
    ''' </summary>
    Private intLengthInPixel As Integer
    Private intWidthInPixel As Integer

    Public Property XInPixel() As Integer
        Get
            Return intXInPixel
        End Get
        Set(value As Integer)
            intXInPixel = value
        End Set
    End Property

    Public Property YInPixel() As Integer
        Get
            Return intYInPixel
        End Get
        Set(value As Integer)
            intYInPixel = value
        End Set
    End Property

    Public Property LengthInPixel() As Integer
        Get
            Return intLengthInPixel
        End Get
        Set(value As Integer)
            intLengthInPixel = value
        End Set
    End Property

    Public Property WidthInPixel() As Integer
        Get
            Return intWidthInPixel
        End Get
        Set(value As Integer)
            intWidthInPixel = value
        End Set
    End Property

    Public Property Label() As String
        Get
            Return strLabel
        End Get
        Set(value As String)
            strLabel = value
        End Set
    End Property

    ''' <summary>
    ''' Both ranges include their edges. A box at XInPixel 10 with LengthInPixel 20 accepts x from
    ''' 10 to 30, which is 21 columns. Two boxes that share an edge therefore both report a point
    ''' lying on it.
    ''' </summary>
    Public Function isInTheBox(pXInPixel As Integer, pYInPixel As Integer) As Boolean

        If pXInPixel >= XInPixel And pXInPixel <= XInPixel + LengthInPixel Then
            If pYInPixel >= YInPixel And pYInPixel <= YInPixel + WidthInPixel Then
                isInTheBox = True
            Else
                isInTheBox = False
            End If
        Else
            isInTheBox = False
        End If

    End Function

End Class
