Imports System.Linq

''' <summary>
''' One test a job of the main window, driven through its controls as the user drives them.
''' </summary>
Public Class JobTests
    Inherits MainFormTest

    <Fact>
    Public Sub Job01_StartFillsGroupsAndLoadsStoredSettings()
        ' Every row of the group list must appear in both group menus, the strip's and the box's.
        Dim rows As Integer = TxtParser.GetGroups.Rows.Count
        Assert.True(rows > 3)
        Assert.Equal(rows, Form.GroupStripComboBox.Items.Count)
        Assert.Equal(rows, Form.myIsbnBox.GroupComboBox.Items.Count)
        ' After the reset in MainFormTest the default group is deutschsprachiger Raum, and its
        ' number 3 fills the box.
        Assert.Equal("deutschsprachiger Raum", Form.GroupStripComboBox.SelectedItem)
        Assert.Equal("3", Form.myIsbnBox.GrNrTextBox.Text)
        Assert.True(Form.AutomatischZurListeHinzuToolStripMenuItem.Checked)

        ' Stored settings reach the menus when the window opens.
        ISBN_Nummer_Projekt.My.Settings.Automatisch_hinzufuegen = False
        ' With the question before exit turned off, the second window can close below without a
        ' modal box that would stall the test.
        ISBN_Nummer_Projekt.My.Settings.Vor_Beenden_Nachfragen = False
        ' Save writes every value through the SettingsSaving handler of MySettings, which assigns
        ' each value to itself.
        ISBN_Nummer_Projekt.My.Settings.Save()
        ' A fresh Form1 reads the stored settings when it loads, so its menu has to show the
        ' option turned off.
        Using second As New Form1
            second.Show()
            Assert.False(second.AutomatischZurListeHinzuToolStripMenuItem.Checked)
            second.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Job02_TypedNumberGetsItsCheckDigitIsCheckedAndListed()
        Dim validNumbers As Integer
        ' Counts how often the box reports a valid number; typing publisher and title should raise
        ' it exactly once.
        AddHandler Form.myIsbnBox.OnValidNumberEntered, Sub() validNumbers += 1
        ' With automatic check digits on, the box computes 0 for 978-3-16-148410, and because
        ' auto-add is on the number is listed.
        Type("16", "148410")
        Assert.Equal("0", Form.myIsbnBox.CheckTextBox.Text)
        Assert.Equal(Color.LightGreen, Form.myIsbnBox.CheckTextBox.BackColor)
        Assert.True(Form.myIsbnBox.IsValid)
        Assert.Equal(1, validNumbers)
        Assert.Equal({"978-3-16-148410-0"}, Form.IsbnListBox.Items.Cast(Of String))

        ' With a digit deleted the number is no longer valid, and ">" does not list it.
        Form.myIsbnBox.TtlTextBox.Text = "14841"
        Form.AddToListBoxButton.PerformClick()
        Assert.False(Form.myIsbnBox.IsValid)
        Assert.Equal({"978-3-16-148410-0"}, Form.IsbnListBox.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub Job03_GroupFromItsMenuAndCheckDigitOnRequest()
        ' Choosing a country by name writes its group number into the group field.
        Form.myIsbnBox.GroupComboBox.SelectedItem = "Japan"
        Assert.Equal("4", Form.myIsbnBox.GrNrTextBox.Text)
        ' The check digit 5 is typed first, but 978-4-16-148410 needs 7, so the field turns red.
        Type("16", "148410", "5")
        Assert.Equal(Color.Red, Form.myIsbnBox.CheckTextBox.BackColor)
        ' The twelve digits, weighted 1 and 3, sum to 103, so the requested digit is 10 - 3 = 7.
        Form.myIsbnBox.CalcCheckDigitMenuItem.PerformClick()
        Assert.Equal("978-4-16-148410-7", Form.myIsbnBox.MomentaryISBN)
        Assert.Equal(Color.LightGreen, Form.myIsbnBox.CheckTextBox.BackColor)
    End Sub

    <Fact>
    Public Sub Job04_NextNumberOfTheSamePublisher()
        Type("16", "148410")
        ' Add steps the title from 148410 to 148411; the new sum of 103 gives check digit 7.
        Form.AddButton.PerformClick()
        Assert.Equal("978-3-16-148411-7", Form.myIsbnBox.MomentaryISBN)
    End Sub

    <Fact>
    Public Sub Job05_RandomNumberIsValidWithPrefix978AndTheBoxGroup()
        Form.myIsbnBox.GroupComboBox.SelectedItem = "Japan"
        ' The random number takes prefix 978 and the group already in the box, which is 4 for
        ' Japan.
        Form.RandomButton.PerformClick()
        Assert.StartsWith("978-4-", Form.myIsbnBox.MomentaryISBN)
        Assert.True(Form.myIsbnBox.IsValid)

        ' After a failed try the button and the cursor are ready for the next.
        Form.myIsbnBox.GrNrTextBox.Text = ""
        Assert.Contains("Gruppennummer ungültig", Says(AddressOf Form.RandomButton.PerformClick))
        Assert.True(Form.RandomButton.Enabled)
        Assert.Equal(Cursors.Arrow, Form.Cursor)
    End Sub

    <Fact>
    Public Sub Job06_QuickCheckTakesUpperCaseX()
        ' CalcCheckDigit10 returns a lower-case x, so the quick check has to accept the typed
        ' upper-case X as well.
        Form.StripTextBox.Text = "3-16-148410-X"
        Assert.Contains("3-16-148410-X ist gültig", Says(AddressOf Form.StripCheckButton.PerformClick))
    End Sub

    <Fact>
    Public Sub Job07_QuickCheckTextIntoTheBox()
        ' Taking over this text strips the leading ISBN, switches the box to ISBN10 and keeps the
        ' X as it was typed.
        Form.StripTextBox.Text = "ISBN 3-16-148410-X"
        Form.OvertakeToolStripButton.PerformClick()
        Assert.Equal(ISBNType.ISBN10, Form.myIsbnBox.Type)
        Assert.Equal("3-16-148410-X", Form.myIsbnBox.MomentaryISBN)
        Assert.True(Form.myIsbnBox.IsValid)
    End Sub

    <Fact>
    Public Sub TakenNumberReplacesEveryPartOfTheOldOne()
        Form.StripTextBox.Text = "3-16-148410-X"
        Form.OvertakeToolStripButton.PerformClick()
        ' Taking an ISBN13 after an ISBN10 brings the prefix field back and replaces every part.
        ' Each taken number is listed too, because auto-add is on.
        Form.StripTextBox.Text = "978-0-306-40615-7"
        Form.OvertakeToolStripButton.PerformClick()
        Assert.Equal("978-0-306-40615-7", Form.myIsbnBox.MomentaryISBN)
        Assert.Equal(Color.LightGreen, Form.myIsbnBox.CheckTextBox.BackColor)
        Assert.Equal({"3-16-148410-X", "978-0-306-40615-7"}, Form.IsbnListBox.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub Job08_TypeSwitchDropsAndRestoresThePrefix()
        ' Index 1 of the type menu is ISBN10: the prefix field leaves the box, EAN is disabled and
        ' conversion is enabled.
        Form.TypeChooseComboBox.SelectedIndex = 1
        Assert.Equal(ISBNType.ISBN10, Form.myIsbnBox.Type)
        Assert.DoesNotContain(Form.myIsbnBox.PreTextBox, Form.myIsbnBox.Controls.Cast(Of Control))
        Assert.False(Form.EanStripButton.Enabled)
        Assert.True(Form.ConvertStripButton.Enabled)

        ' Back at index 0 the prefix 978 returns. MomentaryISBN joins the fields with hyphens, so
        ' the empty publisher, title and check digit give 978-3---.
        Form.TypeChooseComboBox.SelectedIndex = 0
        Assert.Equal("978-3---", Form.myIsbnBox.MomentaryISBN)
        Assert.True(Form.EanStripButton.Enabled)
        Assert.False(Form.ConvertStripButton.Enabled)

        ' A box set to ISBN10 before the window opens leaves the prefix out from the start.
        Using second As New Form1
            ' Because it is set before Show, the type has to hold already when the window loads; a
            ' digit count of 1 is the group alone, without the prefix.
            second.myIsbnBox.Type = ISBNType.ISBN10
            second.Show()
            Assert.Equal(1, second.myIsbnBox.DigitCount)
            Assert.False(second.EanStripButton.Enabled)
            second.TypeChooseComboBox.SelectedIndex = 0
            Assert.Equal("978-3---", second.myIsbnBox.MomentaryISBN)
            ' The question before exit is on after the reset, so this close is answered Yes.
            Says(AddressOf second.Close, DialogResult.Yes)
        End Using
    End Sub

    <Fact>
    Public Sub Job09_ConvertIsbn10ToIsbn13()
        Form.TypeChooseComboBox.SelectedIndex = 1
        ' Under ISBN10 the computed check digit for 3-16-148410 is 10, shown as lower-case x.
        Type("16", "148410")
        Assert.Equal("3-16-148410-x", Form.myIsbnBox.MomentaryISBN)
        ' Conversion puts 978 in front of the first nine digits and computes the ISBN-13 check
        ' digit anew, here 0.
        Form.ConvertStripButton.PerformClick()
        Assert.Equal(ISBNType.ISBN13, Form.myIsbnBox.Type)
        Assert.Equal("978-3-16-148410-0", Form.myIsbnBox.MomentaryISBN)
    End Sub

    <Fact>
    Public Sub Job10_BarcodeIsDrawnCopiedAndSaved()
        Type("16", "148410")
        Form.EanStripButton.PerformClick()
        Assert.Equal("9783161484100", Decode(Form.EanPictureBox.Image))

        ' Mono hands no image back from its clipboard, so only its presence is read.
        Clipboard.SetText("kein Bild")
        Form.KopierenToolStripMenuItem1.PerformClick()
        Assert.True(Clipboard.ContainsImage())

        Dim file As String = IO.Path.Combine(NewFolder(), "ean.png")
        ' The fourth filter of the image dialog writes PNG, as the RawFormat check of the saved
        ' file confirms.
        Form.myImageFileSaveDialog.FilterIndex = 4
        ' SaveAs presets the file name and clicks the dialog's accept button once the dialog
        ' opens.
        SaveAs(Form.myImageFileSaveDialog, file, AddressOf Form.SaveButton.PerformClick)
        Using saved As Image = Image.FromFile(file)
            Assert.Equal(Imaging.ImageFormat.Png, saved.RawFormat)
            Assert.Equal("9783161484100", Decode(saved))
        End Using
    End Sub

    <Fact>
    Public Sub Job11_CutCopyAndPasteTheNumber()
        Type("16", "148410")
        ' Cut puts the whole number on the clipboard and empties publisher, title and check digit,
        ' leaving prefix and group in place.
        Form.AusschneidenToolStripMenuItem.PerformClick()
        Assert.Equal("978-3---", Form.myIsbnBox.MomentaryISBN)
        Assert.Equal("978-3-16-148410-0", Clipboard.GetText())
        Form.EinfügenToolStripMenuItem.PerformClick()
        Assert.Equal("978-3-16-148410-0", Form.myIsbnBox.MomentaryISBN)
        Clipboard.SetText("keine Nummer")
        Form.KopierenToolStripMenuItem.PerformClick()
        Assert.Equal("978-3-16-148410-0", Clipboard.GetText())

        ' Text that is no ISBN goes into the quick-check box.
        Clipboard.SetText("keine Nummer")
        Form.EinfügenToolStripMenuItem.PerformClick()
        Assert.Equal("keine Nummer", Form.StripTextBox.Text)
    End Sub

    <Fact>
    Public Sub Job12_NewAndEnterClearTheBoxToItsFixedFields()
        Type("16", "148410")
        ' New clears only the fields that are not fixed; prefix 978 and group 3 stay.
        Form.NewButton.PerformClick()
        Assert.Equal("978-3---", Form.myIsbnBox.MomentaryISBN)

        Type("16", "148410")
        ' Raise calls Control.OnKeyDown by reflection on the title field, the way a real Enter key
        ' would reach it.
        Raise(Form.myIsbnBox.TtlTextBox, "OnKeyDown", New KeyEventArgs(Keys.Return))
        Assert.Equal("978-3---", Form.myIsbnBox.MomentaryISBN)

        ' Without "Enter Taste löscht alte Nummer" the number stays.
        Form.EnterTasteLöschtAlteNummerToolStripMenuItem.PerformClick()
        Type("16", "148410")
        Raise(Form.myIsbnBox.TtlTextBox, "OnKeyDown", New KeyEventArgs(Keys.Return))
        Assert.Equal("978-3-16-148410-0", Form.myIsbnBox.MomentaryISBN)
    End Sub

    <Fact>
    Public Sub NewUnderIsbn10KeepsTheFixedPrefixOutOfTheCount()
        ' New under ISBN10 has to leave the omitted prefix out of the digit count, so the number
        ' typed with X counts as complete and valid.
        Form.TypeChooseComboBox.SelectedIndex = 1
        Form.NewButton.PerformClick()
        Type("16", "148410", "X")
        Assert.Equal(Color.LightGreen, Form.myIsbnBox.CheckTextBox.BackColor)
        Assert.True(Form.myIsbnBox.IsValid)
        Assert.Equal({"3-16-148410-X"}, Form.IsbnListBox.Items.Cast(Of String))
        Form.NewButton.PerformClick()
        Form.TypeChooseComboBox.SelectedIndex = 0
        Assert.Equal("978-3---", Form.myIsbnBox.MomentaryISBN)
    End Sub

    <Fact>
    Public Sub Job13_HistoryAddTakeBarcodeExportAndDelete()
        ' Auto-add is on by default, so this click turns it off and numbers have to be added by
        ' hand.
        Form.AutomatischZurListeHinzuToolStripMenuItem.PerformClick()
        Type("16", "148410")
        Assert.Empty(Form.IsbnListBox.Items)
        Form.AddToListBoxButton.PerformClick()
        Form.NewButton.PerformClick()
        Type("16", "148411")
        Form.AddToListBoxButton.PerformClick()
        Assert.Equal({"978-3-16-148410-0", "978-3-16-148411-7"}, Form.IsbnListBox.Items.Cast(Of String))

        ' The right-click menu works on the selected number.
        Dim choose = Sub(index As Integer)
                         ' Clears the selection, selects one row and raises the list's Click as a
                         ' user's click would, before a menu item acts on that row.
                         Form.IsbnListBox.ClearSelected()
                         Form.IsbnListBox.SelectedIndex = index
                         Raise(Form.IsbnListBox, "OnClick", EventArgs.Empty)
                     End Sub
        choose(1)
        Form.EanErzeugenToolStripMenuItem.PerformClick()
        Assert.Equal("9783161484117", Decode(Form.EanPictureBox.Image))
        choose(0)
        Form.OverTakeButton.PerformClick()
        Assert.Equal("978-3-16-148410-0", Form.myIsbnBox.MomentaryISBN)

        Dim file As String = IO.Path.Combine(NewFolder(), "auswahl.xml")
        ' Export from the right-click menu writes only the selected entry, as an ISBN element
        ' under Isbn_Nummern.
        SaveAs(Form.myXmlSaveFileDialog, file, AddressOf Form.ExportierenToolStripMenuItem.PerformClick)
        Dim doc As New Xml.XmlDocument
        doc.Load(file)
        Assert.Equal({"978-3-16-148410-0"}, doc.SelectNodes("/Isbn_Nummern/ISBN").Cast(Of Xml.XmlNode).Select(Function(n) n.InnerText))

        Form.LöschenToolStripMenuItem.PerformClick()
        Assert.Equal({"978-3-16-148411-7"}, Form.IsbnListBox.Items.Cast(Of String))
        choose(0)
        Form.AlleLöschenToolStripMenuItem.PerformClick()
        Assert.Empty(Form.IsbnListBox.Items)
    End Sub

    <Fact>
    Public Sub Job14_ExportWholeHistoryWithBarcodeImages()
        ' Barcode images are to be written along with the XML, each named by its number plus the
        ' extension .png.
        ISBN_Nummer_Projekt.My.Settings.EAN_Bild_mit_Xml_speichern = True
        ISBN_Nummer_Projekt.My.Settings.StandardErweiterung = ".png"
        ' An empty history gives an empty list.
        Dim folder As String = NewFolder()
        ' The strip's export writes the whole history; with an empty history the root element has
        ' no children.
        SaveAs(Form.myXmlSaveFileDialog, IO.Path.Combine(folder, "leer.xml"), AddressOf Form.ExportierenStripItem.PerformClick)
        Dim doc As New Xml.XmlDocument
        doc.Load(IO.Path.Combine(folder, "leer.xml"))
        Assert.Empty(doc.DocumentElement.ChildNodes)

        ' Auto-add is on, so each complete number is listed as it is typed; New empties the title
        ' for the second number.
        Type("16", "148410")
        Form.NewButton.PerformClick()
        Type("16", "148411")

        ' The images are written into the current folder.
        Dim before As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = folder
        SaveAs(Form.myXmlSaveFileDialog, IO.Path.Combine(folder, "alle.xml"), AddressOf Form.ExportierenStripItem.PerformClick)
        Environment.CurrentDirectory = before

        ' The export leaves a ProgressDialog open, which Dispose in MainFormTest closes along with
        ' every other open form.
        Assert.NotEmpty(Application.OpenForms.OfType(Of ProgressDialog))
        doc.Load(IO.Path.Combine(folder, "alle.xml"))
        Assert.Equal("Isbn_Nummern", doc.DocumentElement.Name)
        ' Each element is named ISBN, holds the hyphenated number and names its image file in the
        ' BarcodeImage attribute.
        Assert.Equal({"ISBN 978-3-16-148410-0 978-3-16-148410-0.png", "ISBN 978-3-16-148411-7 978-3-16-148411-7.png"},
                     doc.DocumentElement.ChildNodes.Cast(Of Xml.XmlElement).Select(Function(n) n.Name & " " & n.InnerText & " " & n.GetAttribute("BarcodeImage")))
        Using image As Image = Image.FromFile(IO.Path.Combine(folder, "978-3-16-148411-7.png"))
            Assert.Equal("9783161484117", Decode(image))
        End Using
    End Sub

    <Fact>
    Public Sub Job15_FixedFieldsAreLockedAndKept()
        Form.PublisherStripTextBox.Text = "16"
        ' Fixing the publisher from the strip locks its field and stores the flag, so New keeps 16
        ' and empties only title and check digit.
        Form.PublisherFestStrip.PerformClick()
        Assert.False(Form.myIsbnBox.PubNrTextBox.Enabled)
        Assert.True(ISBN_Nummer_Projekt.My.Settings.Verlagsnummer_festsetzen)
        Form.myIsbnBox.TtlTextBox.Text = "148410"
        Form.NewButton.PerformClick()
        Assert.Equal("978-3-16--", Form.myIsbnBox.MomentaryISBN)

        Form.GroupFestStrip.PerformClick()
        Assert.True(Form.myIsbnBox.GrNrTextBox.Enabled)
        Assert.False(ISBN_Nummer_Projekt.My.Settings.Gruppennummer_festsetzen)
    End Sub

    <Fact>
    Public Sub Job16_OptionsTakeEffectAreStoredAndReset()
        ' All five options start out on after the reset; each click turns one off and writes the
        ' change to My.Settings.
        Form.GruppennummernNurLautListeToolStripMenuItem.PerformClick()
        Form.WährendDerEingabePrüfenToolStripMenuItem.PerformClick()
        Form.PruefzifferAutomatischBerechnenToolStripMenuItem.PerformClick()
        Form.EnterTasteLöschtAlteNummerToolStripMenuItem.PerformClick()
        Form.AutomatischZurListeHinzuToolStripMenuItem.PerformClick()
        With ISBN_Nummer_Projekt.My.Settings
            Assert.False(.GruppenNummern_nur_laut_Liste Or .Pruefung_waehrend_Eingabe Or .Automatische_Pruefziffer Or .Enter_loescht_Feld Or .Automatisch_hinzufuegen)
        End With

        ' No check digit is filled in, a wrong one is not marked, and a group outside the list passes.
        Form.myIsbnBox.GrNrTextBox.Text = "6"
        Type("16", "148410")
        Assert.Equal("", Form.myIsbnBox.CheckTextBox.Text)
        Form.myIsbnBox.CheckTextBox.Text = "5"
        Assert.NotEqual(Color.Red, Form.myIsbnBox.CheckTextBox.BackColor)
        ' Add still computes the check digit of the next title: 978-6-16-148411 sums to 112, which
        ' gives 8.
        Form.AddButton.PerformClick()
        Assert.Equal("978-6-16-148411-8", Form.myIsbnBox.MomentaryISBN)

        ' The factory reset, confirmed with Yes, turns checking during input back on, so the 6
        ' against the expected 8 shows red again.
        Says(AddressOf Form.AufWerkseinstellungenZurücksetzenToolStripMenuItem.PerformClick, DialogResult.Yes)
        Assert.True(Form.WährendDerEingabePrüfenToolStripMenuItem.Checked)
        Assert.True(ISBN_Nummer_Projekt.My.Settings.Pruefung_waehrend_Eingabe)
        Form.myIsbnBox.CheckTextBox.Text = "6"
        Assert.Equal(Color.Red, Form.myIsbnBox.CheckTextBox.BackColor)
    End Sub

    <Fact>
    Public Sub Job17_SettingsDialogStoresOnOkAndDiscardsOnCancel()
        ' OnDialog hands the modal OptionsDialog to this sub, which fills in the output page and
        ' other fields and then confirms with OK.
        OnDialog(AddressOf Form.EinstellungenToolStripMenuItem.PerformClick,
                 Sub(f)
                     Dim dialog As OptionsDialog = CType(f, OptionsDialog)
                     dialog.TreeView1.SelectedNode = dialog.TreeView1.Nodes.Find("OutputNode", True)(0)
                     Assert.True(dialog.OutputGroupBox.Visible)
                     dialog.CheckBox6.Checked = True
                     dialog.pathTextBox.Text = "/tmp"
                     dialog.ComboBox1.SelectedItem = ".png"
                     dialog.CheckBox7.Checked = True
                     dialog.AskEndCheck.Checked = False
                     dialog.PubCheck.Checked = True
                     dialog.TextBox3.Text = "16"
                     dialog.OK_Button.PerformClick()
                 End Sub)
        With ISBN_Nummer_Projekt.My.Settings
            ' Reload reads back what OK stored, so these values come from the saved file and not
            ' from memory.
            .Reload()
            Assert.Equal({"/tmp", ".png", "16"}, {.StandardPfad, .StandardErweiterung, .Standard_Verlagsnummer})
            Assert.True(.EAN_Bild_mit_Xml_speichern And Not .Vor_Beenden_Nachfragen)
        End With
        ' OK also passes the fixed publisher on to the strip and checks its fixed toggle.
        Assert.Equal("16", Form.PublisherStripTextBox.Text)
        Assert.True(Form.PublisherFestStrip.Checked)

        OnDialog(AddressOf Form.EinstellungenToolStripMenuItem.PerformClick,
                 Sub(f)
                     Dim dialog As OptionsDialog = CType(f, OptionsDialog)
                     ' Cancel has to discard the unchecked box, so the list-only option stays on
                     ' in both the menu and the settings.
                     dialog.CheckBox1.Checked = False
                     dialog.Cancel_Button.PerformClick()
                 End Sub)
        Assert.True(Form.GruppennummernNurLautListeToolStripMenuItem.Checked)
        Assert.True(ISBN_Nummer_Projekt.My.Settings.GruppenNummern_nur_laut_Liste)
    End Sub

    <Fact>
    Public Sub StoredFixedFieldsReachTheBox()
        OnDialog(AddressOf Form.EinstellungenToolStripMenuItem.PerformClick,
                 Sub(f)
                     Dim dialog As OptionsDialog = CType(f, OptionsDialog)
                     ' The dialog sets group 4 and a fixed publisher 16; New keeps both and locks
                     ' their fields, and a second window reads the same stored values.
                     dialog.TextBox2.Text = "4"
                     dialog.PubCheck.Checked = True
                     dialog.TextBox3.Text = "16"
                     dialog.AskEndCheck.Checked = False
                     dialog.OK_Button.PerformClick()
                 End Sub)
        Form.NewButton.PerformClick()
        Assert.Equal("978-4-16--", Form.myIsbnBox.MomentaryISBN)
        Assert.False(Form.myIsbnBox.GrNrTextBox.Enabled Or Form.myIsbnBox.PubNrTextBox.Enabled)

        Using second As New Form1
            second.Show()
            second.NewButton.PerformClick()
            Assert.Equal("978-4-16--", second.myIsbnBox.MomentaryISBN)
            Assert.False(second.myIsbnBox.GrNrTextBox.Enabled Or second.myIsbnBox.PubNrTextBox.Enabled)
            second.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NewValuesOfFieldsFixedAlreadyReachTheBox()
        ' The prefix is fixed at the start; the publisher is fixed by the first pass.
        For Each publisher As String In {"16", "17"}
            ' Each pass sets prefix 979 and a fixed publisher. The second pass still has to carry
            ' 17 into the box although the publisher is already fixed.
            OnDialog(AddressOf Form.EinstellungenToolStripMenuItem.PerformClick,
                     Sub(f)
                         Dim dialog As OptionsDialog = CType(f, OptionsDialog)
                         dialog.TextBox1.Text = "979"
                         dialog.PubCheck.Checked = True
                         dialog.TextBox3.Text = publisher
                         dialog.OK_Button.PerformClick()
                     End Sub)
        Next publisher
        Form.NewButton.PerformClick()
        Assert.Equal("979-3-17--", Form.myIsbnBox.MomentaryISBN)

        ' The factory reset drops the fixed prefix and publisher, so New gives the default
        ' 978-3---.
        Says(AddressOf Form.AufWerkseinstellungenZurücksetzenToolStripMenuItem.PerformClick, DialogResult.Yes)
        Form.NewButton.PerformClick()
        Assert.Equal("978-3---", Form.myIsbnBox.MomentaryISBN)
    End Sub

    <Fact>
    Public Sub Job18_InfoOpensAndCloses()
        Dim about As IsbnAboutBox = Nothing
        OnDialog(AddressOf Form.UeberToolStripMenuItem.PerformClick,
                 Sub(f)
                     about = CType(f, IsbnAboutBox)
                     ' OK sets DialogResult.OK and closes the about box, so it is no longer
                     ' visible afterwards.
                     about.OK_Button.PerformClick()
                 End Sub)
        Assert.Contains("Version", about.InfoLabel.Text)
        Assert.False(about.Visible)
    End Sub

    <Fact>
    Public Sub Job19_ClosingAsksFirstAndSavesTheSettings()
        ' Opening and cancelling the settings once first lets the test check that the dialog still
        ' opens after a declined exit.
        Dim cancelSettings As Action(Of Form) = Sub(f) CType(f, OptionsDialog).Cancel_Button.PerformClick()
        OnDialog(AddressOf Form.EinstellungenToolStripMenuItem.PerformClick, cancelSettings)
        ' This value is changed only in memory; it reaches disk only if closing saves the
        ' settings.
        ISBN_Nummer_Projekt.My.Settings.StandardPfad = "/tmp"
        Assert.Contains("wirklich beenden", Says(AddressOf Form.Close, DialogResult.No))
        Assert.True(Form.Visible)
        ' The settings dialog opens again after the exit was declined.
        Assert.NotNull(OnDialog(AddressOf Form.EinstellungenToolStripMenuItem.PerformClick, cancelSettings))
        ' Yes closes and disposes the window, and Reload then shows that the path was saved on the
        ' way out.
        Says(AddressOf Form.Close, DialogResult.Yes)
        Assert.True(Form.IsDisposed)
        ISBN_Nummer_Projekt.My.Settings.Reload()
        Assert.Equal("/tmp", ISBN_Nummer_Projekt.My.Settings.StandardPfad)
    End Sub

    <Fact>
    Public Sub DefaultsThatWereOnlyReadAreStoredAsThemselves()
        ' A first start: no stored settings and none loaded yet, so every value is only read from its default.
        For Each stored As String In IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", IO.SearchOption.AllDirectories)
            ' Deletes only the config files whose path contains this test host's AppDomain name
            ' followed by an underscore.
            If stored.Contains(AppDomain.CurrentDomain.FriendlyName & "_") Then IO.File.Delete(stored)
        Next
        ' Clearing PropertyValues drops the loaded values, so the window reads every setting from
        ' its default.
        ISBN_Nummer_Projekt.My.Settings.PropertyValues.Clear()
        Using first As New Form1
            first.Show()
            ' Closing saves the settings, and the SettingsSaving handler assigns each value to
            ' itself, so defaults that were only read are written too.
            Says(AddressOf first.Close, DialogResult.Yes)
        End Using
        ISBN_Nummer_Projekt.My.Settings.Reload()
        ' After Reload the defaults come from the saved file, here .bmp and 978, and the settings
        ' dialog shows the stored extension.
        Assert.Equal({".bmp", "978"}, {ISBN_Nummer_Projekt.My.Settings.StandardErweiterung, ISBN_Nummer_Projekt.My.Settings.Standard_Prefix})
        OnDialog(AddressOf Form.EinstellungenToolStripMenuItem.PerformClick,
                 Sub(f)
                     Assert.Equal(".bmp", CType(f, OptionsDialog).ComboBox1.SelectedItem)
                     CType(f, OptionsDialog).Cancel_Button.PerformClick()
                 End Sub)
    End Sub

    <Fact>
    Public Sub Job20_IsbnClassParsesChecksMendsAndConverts()
        ' Built from text alone, the number is stripped of its leading ISBN and its type is read
        ' from the format.
        Dim isbn13 As New ISBN("ISBN 978-3-16-148410-5")
        Assert.Equal(ISBNType.ISBN13, isbn13.Type)
        Assert.False(isbn13.IsValid)
        isbn13.MakeValid()
        Assert.Equal("978-3-16-148410-0", isbn13(True, True))

        Dim isbn10 As New ISBN("3-16-148410-X")
        Assert.True(isbn10.IsValid)
        Assert.True(New ISBN("ISBN 3-16-148410-X").IsValid)
        Assert.Equal("978-3-16-148410-0", ISBN.Convert(isbn10)(True, True))
        ' Convert gives Nothing when the number is already an ISBN13.
        Assert.Null(ISBN.Convert(isbn13))
    End Sub

End Class
