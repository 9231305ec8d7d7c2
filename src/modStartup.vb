''' <summary>
''' Prepares start-up state. restoreSession copies the last garden, season and climate IDs from the
''' user settings into the shared module variables. createImageListWithProductsTypesIco fills the
''' shared ilPlantsTypes list with one icon per plant type ID, keyed by that ID, plus icons keyed by
''' name such as book, folder and plant. The icons are read from the folder named by
''' currentCultivationImageTemplate.
''' </summary>
Module modStartup

    'Default value for the products icon imagelist
    Public ilPlantsTypes As New ImageList
    Public ilPlantsTypes_indexBookImage As Integer
    Public ilPlantsTypes_indexFolderImage As Integer

    'Reinit the 3 main variables from last user session
    Public Sub restoreSession()
        currentGardenID = My.Settings.lastSetting_GardenID
        currentSeasonID = My.Settings.lastSetting_SeasonID
        currentClimateID = My.Settings.lastSetting_ClimateID
    End Sub

    Public Sub createImageListWithProductsTypesIco()

        ' Reading Handle forces the native image list handle to be created before any image is
        ' added.
        Dim handle = ilPlantsTypes.Handle

        Dim bmp As Image

        ' The loop runs from 1 to the highest type ID, so IDs that have no row still get a slot. A
        ' type whose PNG is missing or unreadable gets the unfound icon instead.
        Dim prodTypesCount = getValueFromQuery("SELECT MAX(fPlantTypeID) AS fLastID FROM tblPlantsTypes;", "fLastID", Nothing)
        For imageKey As Integer = 1 To prodTypesCount

            Try

                bmp = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/" & imageKey & ".png")

            Catch ex As Exception

                bmp = My.Resources.unfound.ToBitmap

            End Try

            ilPlantsTypes.Images.Add(imageKey, bmp)
            bmp.Dispose()

        Next

        ' The common icons have no fallback, so a missing file here throws out of the sub.
        bmp = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/Common/book.png")
        ilPlantsTypes.Images.Add("book", bmp)
        bmp.Dispose()

        bmp = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/Common/folder.png")
        ilPlantsTypes.Images.Add("folder", bmp)
        bmp.Dispose()

        bmp = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/Common/shop.png")
        ilPlantsTypes.Images.Add("shop", bmp)
        bmp.Dispose()

        bmp = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/Common/plant.png")
        ilPlantsTypes.Images.Add("plant", bmp)
        bmp.Dispose()

        bmp = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/Common/list.png")
        ilPlantsTypes.Images.Add("list", bmp)
        bmp.Dispose()

        bmp = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/Common/good.png")
        ilPlantsTypes.Images.Add("good", bmp)
        bmp.Dispose()

        bmp = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/PlantsTypes/" & currentCultivationImageTemplate & "/Common/favorite.png")
        ilPlantsTypes.Images.Add("favorite", bmp)
        bmp.Dispose()

    End Sub

End Module
