' Holds one rectangular cell of a bed (its position, size and an ordinal Number) together with the
' cultivations placed in it. Populate rebuilds the cultivation list from the tblCultivations rows
' that match a season, a bed and this cell's Number. EvaluateCultivation builds a single
' Cultivation, either from plant data or from a stored cultivation, then sizes its rows and plant
' count against this cell through Cultivation.SetLayout. Both methods read the cell's fields, so
' Number, Length and Width must be set before either is called.
Imports System.Data.OleDb
Public Class BedCell

    ''' <summary>
    ''' Used by Populate as the fLocationNumber filter, so it must match the number stored with the
    ''' cell's cultivations.
    ''' </summary>
    Private intNumber As Integer            ' ID
    Private intRowNumber As Integer         ' Ordinal de la ligne
    Private intColumnNumber As Integer      ' Ordinal de la colonne
    Private intX As Integer                 ' Offset horizontal par rapport au bord gauche du lit, de gauche (0)
    Private intY As Integer                 ' Offset vertical par rapport au sommet du lit, de haut en bas (1)
    Private intLength As Integer            ' Longueur de la case
    Private intWidth As Integer             ' Largeur (luminosité) de la case
    ''' <summary>
    ''' Created in the constructor, so it is not Nothing unless a caller replaces it through
    ''' Cultivations.
    ''' </summary>
    Private colCultivations As List(Of Cultivation)
    ''' <summary>
    ''' Starts False in the constructor and changes only through the Oversized setter.
    ''' </summary>
    Private intOversized As Boolean

    ''' <summary>
    ''' RowNumber and ColumnNumber are not taken here and stay 0 until set through their properties.
    ''' </summary>
    Public Sub New(pNumber As Integer, pX As Integer, pY As Integer, pLength As Integer, pWidth As Integer)

        intNumber = pNumber
        intX = pX
        intY = pY
        intLength = pLength
        intWidth = pWidth
        intOversized = False
        colCultivations = New List(Of Cultivation)

    End Sub

    Public Property Number() As Integer
        Get
            Return intNumber
        End Get
        Set(value As Integer)
            intNumber = value
        End Set
    End Property

    Public Property RowNumber() As Integer
        Get
            Return intRowNumber
        End Get
        Set(value As Integer)
            intRowNumber = value
        End Set
    End Property

    Public Property ColumnNumber() As Integer
        Get
            Return intColumnNumber
        End Get
        Set(value As Integer)
            intColumnNumber = value
        End Set
    End Property

    Public Property X() As Integer
        Get
            Return intX
        End Get
        Set(value As Integer)
            intX = value
        End Set
    End Property

    Public Property Y() As Integer
        Get
            Return intY
        End Get
        Set(value As Integer)
            intY = value
        End Set
    End Property

    Public Property Length() As Integer
        Get
            Return intLength
        End Get
        Set(value As Integer)
            intLength = value
        End Set
    End Property

    Public Property Width() As Integer
        Get
            Return intWidth
        End Get
        Set(value As Integer)
            intWidth = value
        End Set
    End Property

    Public Property Oversized() As Boolean
        Get
            Return intOversized
        End Get
        Set(value As Boolean)
            intOversized = value
        End Set
    End Property

    ''' <summary>
    ''' The setter swaps the list reference. Populate clears and refills whichever list is current,
    ''' so a list handed in here is changed in place.
    ''' </summary>
    Public Property Cultivations() As List(Of Cultivation)
        Get
            Return colCultivations
        End Get
        Set(colNewCultivations As List(Of Cultivation))
            colCultivations = colNewCultivations
        End Set
    End Property


    ''' <summary>
    ''' A pCultivationID of -1 means no stored cultivation: spacing then comes from tblPlants,
    ''' otherwise from tblCultivations. Nothing is returned when the load finds no row. Example: a
    ''' Horizontal layout on a cell of Length 100 and Width 30, with row spacing 10 and plant
    ''' spacing 20, gives 3 rows and 5 × 3 = 15 plants.
    ''' </summary>
    Public Function EvaluateCultivation(pPlantID As Integer, Optional pCultivationID As Integer = -1, Optional pSowingLayoutID As Integer = 1) As Cultivation

        Dim objV As Cultivation

        If pCultivationID = -1 Then
            objV = New Cultivation(pPlantID)
            If objV.LoadPlantProperties = True Then
                ' This is set after the load. LoadPlantProperties leaves Layout at its constructor
                ' value, and LoadCultivationProperties reads fSowingLayoutID into it, so in both
                ' branches the argument decides the layout (default 1, Horizontal).
                objV.Layout = pSowingLayoutID
                ' SetLayout has to follow the load because it divides this cell's Length and Width
                ' by the spacings the load just filled in.
                objV.SetLayout(Me)

                EvaluateCultivation = objV
            Else
                EvaluateCultivation = Nothing
            End If
        Else
            objV = New Cultivation(pPlantID, pCultivationID)
            If objV.LoadCultivationProperties = True Then
                objV.Layout = pSowingLayoutID
                objV.SetLayout(Me)

                EvaluateCultivation = objV
            Else
                EvaluateCultivation = Nothing
            End If
        End If

        Exit Function

    End Function

    ''' <summary>
    ''' Clearing first keeps repeated calls from piling up duplicate cultivations.
    ''' </summary>
    Public Sub Populate(pSeasonID As Integer, pBedID As Integer)
        Dim objCommand As OleDb.OleDbCommand
        Dim objReader As OleDb.OleDbDataReader
        Dim objCultivation As Cultivation
        Dim strQuery As String

        colCultivations.Clear()

        Using objConnection As New OleDb.OleDbConnection(localDBConnectionString)

            ' OleDb binds ? placeholders by position, not by name, so the three parameters below
            ' must keep the order season, bed, location.
            strQuery = "SELECT fPlantID, fCultivationID FROM tblCultivations WHERE fSeasonID=? AND fBedID=? AND fLocationNumber=?;"

            objCommand = New OleDb.OleDbCommand(strQuery, objConnection)
            objCommand.Parameters.AddWithValue("@SeasonID", pSeasonID)
            objCommand.Parameters.AddWithValue("@BedID", pBedID)
            objCommand.Parameters.AddWithValue("@LocationNumber", Me.Number)

            objConnection.Open()
            objReader = objCommand.ExecuteReader()
            Do While objReader.Read
                objCultivation = New Cultivation(objReader.GetValue("fPlantID"), objReader.GetValue("fCultivationID"))
                ' Plant properties are loaded first and cultivation properties second. The stored
                ' spacing from tblCultivations therefore overwrites the plant's spacing, while
                ' PlantTypeID and the association lists come only from the plant load. Neither
                ' Boolean result is checked, so the cultivation is added either way.
                objCultivation.LoadPlantProperties()
                objCultivation.LoadCultivationProperties()
                colCultivations.Add(objCultivation)
            Loop
            objReader.Close()

            Me.Cultivations = colCultivations

        End Using

        Return

    End Sub

End Class
