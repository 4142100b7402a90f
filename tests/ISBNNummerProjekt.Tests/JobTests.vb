''' <summary>
''' One test a job of the main window, driven through its controls.
''' </summary>
Public Class JobTests
    Inherits MainFormTest

    <Fact>
    Public Sub Job01_StartFillsGroupsAndLoadsStoredSettings()
        Dim rows As Integer = TxtParser.GetGroups.Rows.Count
        Assert.True(rows > 3)
        Assert.Equal(rows, Form.GroupStripComboBox.Items.Count)
        Assert.Equal(rows, Form.myIsbnBox.GroupComboBox.Items.Count)
        Assert.Equal("deutschsprachiger Raum", Form.GroupStripComboBox.SelectedItem)
        Assert.Equal("3", Form.myIsbnBox.GrNrTextBox.Text)
        Assert.True(Form.AutomatischZurListeHinzuToolStripMenuItem.Checked)

        ' Stored settings reach the menus when the window opens.
        ISBN_Nummer_Projekt.My.Settings.Automatisch_hinzufuegen = False
        ISBN_Nummer_Projekt.My.Settings.Vor_Beenden_Nachfragen = False
        ISBN_Nummer_Projekt.My.Settings.Save()
        Using second As New Form1
            second.Show()
            Assert.False(second.AutomatischZurListeHinzuToolStripMenuItem.Checked)
            second.Close()
        End Using
    End Sub

End Class
