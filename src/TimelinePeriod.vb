Imports System.Drawing

''' <summary>
''' Holds one period's index, tag, content text and background color; all four are set by the
''' constructor and stay writable through their properties afterward.
''' </summary>
Public Class TimelinePeriod

    Private intIndex As Integer
    Private strTag As String
    Private strContent As String
    Private colBackcolor As Color

    ''' <summary>
    ''' Stores each argument as given with no checks, so a negative index or Nothing for either
    ''' string is kept unchanged.
    ''' </summary>
    Public Sub New(pIndex As Integer, pTag As String, pContent As String, pBackcolor As Color)

        intIndex = pIndex
        strTag = pTag
        strContent = pContent
        colBackcolor = pBackcolor

    End Sub


    Public Property Index() As Integer
        Get
            Return intIndex
        End Get
        Set(value As Integer)
            intIndex = value
        End Set
    End Property

    Public Property Tag() As String
        Get
            Return strTag
        End Get
        Set(value As String)
            strTag = value
        End Set
    End Property

    Public Property Content() As String
        Get
            Return strContent
        End Get
        Set(value As String)
            strContent = value
        End Set
    End Property

    ''' <summary>
    ''' Color is a System.Drawing structure, so the getter returns a copy and only this setter
    ''' replaces the stored color.
    ''' </summary>
    Public Property Backcolor() As Color
        Get
            Return colBackcolor
        End Get
        Set(value As Color)
            colBackcolor = value
        End Set
    End Property

End Class
