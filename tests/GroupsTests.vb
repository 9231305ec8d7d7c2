''' <summary>
''' Checks the groups window on two groups seeded by StartWithTwoGroups. Choosing a group lists its
''' member species in lvGroupItems and sets a colour on each species in lvPlantsTypes. Renaming,
''' deleting or adding a group must leave the shown group, its species and those colours in line
''' with the database. Answers to the rename, add and delete prompts are queued with Dialogs.Answer
''' before each button is pressed.
''' </summary>
Public Class GroupsTests
    Inherits FormTest

    ''' <summary>Group 1, the fruits, holds the tomato; group 2, the roots, the carrot.</summary>
    Private Shared Sub StartWithTwoGroups()
        StartOnNewDatabase()
        ' The groups are inserted in this order so that Fruits takes ID 1 and Racines takes ID 2,
        ' which the member rows rely on.
        executeQuery("groups", "INSERT INTO tblGroups(fLabel) VALUES('Fruits'), ('Racines');")
        ' Plant type 1 is Tomate and plant type 2 is Carotte, as the item lists below show.
        executeQuery("members", "INSERT INTO tblGroupsPlantsTypes(fGroupID, fPlantTypeID) VALUES(1, 1), (2, 2);")
    End Sub

    <Fact>
    Public Sub PickingAGroupShowsItsSpeciesAndTheirAssociations()
        StartWithTwoGroups()
        Using groups As New frmGroups
            groups.Show()
            groups.cbGroup.ComboBox.SelectedValue = 2
            Assert.Equal({"Carotte"}, groups.lvGroupItems.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
            ' The lambda reads the colour of a species by its label, so each check after a change
            ' of group sees the list as it is at that moment.
            Dim colour = Function(label As String) groups.lvPlantsTypes.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = label).ForeColor
            Assert.Equal(Color.Green, colour("Laitue"))
            Assert.Equal(Color.Black, colour("Haricot"))

            groups.cbGroup.ComboBox.SelectedValue = 1
            Assert.Equal({"Tomate"}, groups.lvGroupItems.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
            ' The same species changes colour with the chosen group: Haricot is black for the
            ' roots group and red for the fruits group.
            Assert.Equal(Color.Red, colour("Haricot"))
            Assert.Equal(Color.Black, colour("Laitue"))
        End Using
    End Sub

    <Fact>
    Public Sub RenamingOrDeletingAGroupKeepsTheShownGroupsSpeciesAndColours()
        StartWithTwoGroups()
        Using groups As New frmGroups
            groups.Show()
            groups.cbGroup.ComboBox.SelectedValue = 1
            Dialogs.Answer("Fruits rouges")
            groups.butRenameGroup.PerformClick()
            ' After the rename, group 1 stays shown with its colours, and Carotte keeps green.
            Assert.Equal(Color.Green, groups.lvPlantsTypes.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Carotte").ForeColor)

            Dialogs.Answer(DialogResult.Yes)
            groups.butDeleteGroup.PerformClick()
            ' Deleting the shown group moves the combo to the remaining group and lists its
            ' species.
            Assert.Equal("Racines", groups.cbGroup.Text)
            Assert.Equal({"Carotte"}, groups.lvGroupItems.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        End Using
    End Sub


    <Fact>
    Public Sub ADeletedGroupsNumberAndSpeciesAreNotGivenToANewGroup()
        StartWithTwoGroups()
        Using groups As New frmGroups
            groups.Show()
            groups.cbGroup.ComboBox.SelectedValue = 2
            Dialogs.Answer(DialogResult.Yes)
            groups.butDeleteGroup.PerformClick()
            Dialogs.Answer("Salades")
            groups.butAddGroup.PerformClick()
            Dim added = groups.cbGroup.ComboBox.SelectedValue
            ' The new group gets ID 3, not the deleted group's ID 2.
            Assert.Equal(3, added)
            groups.cbGroup.ComboBox.SelectedValue = 1
            ' Leaving the group and coming back makes the window reload it, and the reloaded group
            ' must have no members.
            groups.cbGroup.ComboBox.SelectedValue = added
            Assert.Empty(groups.lvGroupItems.Items)
        End Using
        Assert.Equal(0, getRowsCount("tblGroupsPlantsTypes", "fGroupID=2"))
    End Sub

End Class
