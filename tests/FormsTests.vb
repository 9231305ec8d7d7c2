''' <summary>
''' Creates every listed form through its parameterless constructor and checks that each one gets
''' controls, then shows the about window and checks the version label it displays.
''' </summary>
Public Class FormsTests

    <Fact>
    Public Sub EveryFormIsCreatedWithItsResources()
        For Each formType In {GetType(frmBoard), GetType(frmAreaDesign), GetType(frmGardenDesign), GetType(frmPlantsBook), GetType(frmTimeline),
                              GetType(frmPlanning), GetType(frmTask), GetType(frmShop), GetType(frmSearch), GetType(frmGroups), GetType(frmEditTable),
                              GetType(frmSettings), GetType(frmRptTasks), GetType(frmRptShoppingList), GetType(frmStartUpWizard), GetType(frmTest),
                              GetType(frmAppInfo), GetType(frmSplashScreen)}
            ' Activator needs only the type, so one loop covers every form. NotEmpty fails for a
            ' form whose constructor added no controls.
            Using form = CType(Activator.CreateInstance(formType), Form)
                Assert.NotEmpty(form.Controls.Cast(Of Control))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub AboutWindowShowsTheVersion()
        Using about As New frmAppInfo
            about.Show()
            Assert.Equal("Version beta 0.1", about.lblVersion.Text)
        End Using
    End Sub

End Class
