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

    <Fact>
    Public Sub Job06_QuickCheckTakesUpperCaseX()
        Form.StripTextBox.Text = "3-16-148410-X"
        Assert.Contains("3-16-148410-X ist gültig", Says(AddressOf Form.StripCheckButton.PerformClick))
    End Sub

    <Fact>
    Public Sub Job12_NewAndEnterClearTheBoxToItsFixedFields()
        Type("16", "148410")
        Form.NewButton.PerformClick()
        Assert.Equal("978-3---", Form.myIsbnBox.MomentaryISBN)

        Type("16", "148410")
        Raise(Form.myIsbnBox.TtlTextBox, "OnKeyDown", New KeyEventArgs(Keys.Return))
        Assert.Equal("978-3---", Form.myIsbnBox.MomentaryISBN)

        ' Without "Enter Taste löscht alte Nummer" the number stays.
        Form.EnterTasteLöschtAlteNummerToolStripMenuItem.PerformClick()
        Type("16", "148410")
        Raise(Form.myIsbnBox.TtlTextBox, "OnKeyDown", New KeyEventArgs(Keys.Return))
        Assert.Equal("978-3-16-148410-0", Form.myIsbnBox.MomentaryISBN)
    End Sub

    <Fact>
    Public Sub Job16_OptionsTakeEffectAreStoredAndReset()
        Form.WährendDerEingabePrüfenToolStripMenuItem.PerformClick()
        Assert.False(ISBN_Nummer_Projekt.My.Settings.Pruefung_waehrend_Eingabe)
        Type("16", "148410", "5")
        Assert.NotEqual(Color.Red, Form.myIsbnBox.CheckTextBox.BackColor)

        Says(AddressOf Form.AufWerkseinstellungenZurücksetzenbToolStripMenuItem.PerformClick, DialogResult.Yes)
        Assert.True(Form.WährendDerEingabePrüfenToolStripMenuItem.Checked)
        Assert.True(ISBN_Nummer_Projekt.My.Settings.Pruefung_waehrend_Eingabe)
        Form.myIsbnBox.CheckTextBox.Text = "6"
        Assert.Equal(Color.Red, Form.myIsbnBox.CheckTextBox.BackColor)
    End Sub

    <Fact>
    Public Sub Job17_SettingsDialogStoresOnOkAndDiscardsOnCancel()
        OnDialog(AddressOf Form.EinstellungenToolStripMenuItem.PerformClick,
                 Sub(f)
                     Dim dialog As OptionsDialog = CType(f, OptionsDialog)
                     dialog.TextBox3.Text = "16"
                     dialog.PubCheck.Checked = True
                     dialog.ComboBox1.SelectedItem = ".png"
                     dialog.OK_Button.PerformClick()
                 End Sub)
        Assert.Equal("16", ISBN_Nummer_Projekt.My.Settings.Standard_Verlagsnummer)
        Assert.Equal(".png", ISBN_Nummer_Projekt.My.Settings.StandardErweiterung)
        Assert.Equal("16", Form.PublisherStripTextBox.Text)
        Assert.True(Form.PublisherFestStrip.Checked)

        OnDialog(AddressOf Form.EinstellungenToolStripMenuItem.PerformClick,
                 Sub(f)
                     Dim dialog As OptionsDialog = CType(f, OptionsDialog)
                     dialog.CheckBox1.Checked = False
                     dialog.Cancel_Button.PerformClick()
                 End Sub)
        Assert.True(Form.GruppennummernNurLautListeToolStripMenuItem.Checked)
        Assert.True(ISBN_Nummer_Projekt.My.Settings.GruppenNummern_nur_laut_Liste)
    End Sub

End Class
