' A form that keeps the ISBN being edited in the myIsbnBox control and lets its menus, tool strips
' and buttons work on it. From here a number can be generated, checked, converted, copied, pasted,
' drawn as an EAN-13 barcode and kept in a history list, which can be exported as XML with barcode
' image files. Menu checks and fixed-field options are mirrored into My.Settings by their
' handlers. LoadSettings pushes the stored values back through those same handlers at start-up,
' after the options dialog closes and after a reset. Every group lookup indexes
' TxtParser.GetGroups in the same row order as the group combo, so a combo index is also a row
' index.
Imports ISBN_Nummer_Projekt.ISBN


Public Class Form1
    ''' <summary>
    ''' One options dialog is kept for the form's whole life and shown again each time. Its
    ''' FormClosed event reloads the settings, and OnClose is the only place that closes it.
    ''' </summary>
    Private myOptionsDialog As New OptionsDialog
    ''' <summary>
    ''' Becomes True once a barcode has been drawn and is never reset here. SaveButton_Click only
    ''' saves while it is True.
    ''' </summary>
    Private EanSet As Boolean
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This must be registered before the dialog can first be shown, so that closing the dialog
        ' reapplies any changed settings to this form.
        AddHandler myOptionsDialog.FormClosed, AddressOf OnOptionsChange
        'Für jede Zeile eines Datarows ein neues Item in das Group-Stripcombobox anlegen
        For Each row As DataRow In TxtParser.GetGroups.Rows
            ' The items are added in the table's row order.
            ' GroupStripComboBox_SelectedIndexChanged and GroupFestStrip_CheckedChanged rely on
            ' this to use the combo index as a row index.
            GroupStripComboBox.Items.Add(row.Item("Land"))
        Next row
        ' This is a fixed starting selection, and it raises SelectedIndexChanged, which writes
        ' that row's group number into the box. LoadSettings moves the selection only when the
        ' stored group number matches a row.
        GroupStripComboBox.SelectedIndex = 3
        AddToolTips()
        ' Copying and saving the barcode image stay disabled until EanStripButton_Click has drawn
        ' one.
        ToggleImgMenu(False)
        ' Gespeicherte Einstellungen laden
        LoadSettings()
        ExportierenToolStripMenuItem.Enabled = True
        OverTakeButton.Enabled = True

    End Sub
    '------Methoden--------
    Private Sub LoadSettings()
        ' Reload replaces in-memory values with the stored ones, so anything changed through the
        ' menus but not yet saved is dropped here. Assigning Checked below raises the
        ' CheckedChanged handlers, which pass the values on to myIsbnBox; the fixed fields'
        ' handlers read the value beside them, so each value is set before its check.
        My.Settings.Reload()
        ' Checked() with parentheses is the same property access as the plain Checked in the lines
        ' below.
        GruppennummernNurLautListeToolStripMenuItem.Checked() = My.Settings.GruppenNummern_nur_laut_Liste
        WährendDerEingabePrüfenToolStripMenuItem.Checked = My.Settings.Pruefung_waehrend_Eingabe
        PruefzifferAutomatischBerechnenToolStripMenuItem.Checked = My.Settings.Automatische_Pruefziffer
        EnterTasteLöschtAlteNummerToolStripMenuItem.Checked = My.Settings.Enter_loescht_Feld
        AutomatischZurListeHinzuToolStripMenuItem.Checked = My.Settings.Automatisch_hinzufuegen
        ' Each fixed field is unchecked first, so that a stored check raises its handler and hands
        ' the stored value to the box even when the check was set already; unchecking the group
        ' keeps the box's group.
        PrefixStripTextBox.Text = My.Settings.Standard_Prefix
        PrefixFestStrip.Checked = False
        PrefixFestStrip.Checked = My.Settings.Prefix_Festsetzen
        ' The combo lists the countries in row order; the stored group number chooses its row.
        Dim groups As DataTable = TxtParser.GetGroups
        For Each row As DataRow In groups.Rows
            ' This is a plain string comparison, so a stored "03" would not match a row holding
            ' "3". If several rows match, the last one decides the selection.
            If row.Item("Gruppennummer").ToString = My.Settings.Standard_Gruppennummer Then GroupStripComboBox.SelectedIndex = groups.Rows.IndexOf(row)
        Next row
        GroupFestStrip.Checked = False
        GroupFestStrip.Checked = My.Settings.Gruppennummer_festsetzen
        PublisherStripTextBox.Text = My.Settings.Standard_Verlagsnummer
        PublisherFestStrip.Checked = False
        PublisherFestStrip.Checked = My.Settings.Verlagsnummer_festsetzen
    End Sub

    ''' <summary>
    ''' The tool tips belong to a ToolTip instance that is not kept in a field.
    ''' </summary>
    Private Sub AddToolTips()
        With New ToolTip
            .SetToolTip(AddButton, "Nächste ISBN erzeugen.")
            .SetToolTip(RandomButton, "Zufällige ISBN erzeugen")
        End With
    End Sub
    ''' <summary>
    ''' Despite the name, this runs on CheckedChanged. The box takes the new strictness at once, but
    ''' the setting is written only once Me.Created is true.
    ''' </summary>
    Private Sub GruppennummernNurLautListeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GruppennummernNurLautListeToolStripMenuItem.CheckedChanged
        myIsbnBox.StrictGroups = GruppennummernNurLautListeToolStripMenuItem.Checked
        If Me.Created Then
            My.Settings.GruppenNummern_nur_laut_Liste = GruppennummernNurLautListeToolStripMenuItem.Checked
        End If

    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        Try
            ' The strict flag comes straight from the menu check, so with strict groups on, a
            ' group outside the list fails here before NextTitle is called.
            Dim Existing As New ISBN(myIsbnBox.MomentaryISBN, myIsbnBox.Type, GruppennummernNurLautListeToolStripMenuItem.Checked)
            ' NextTitle's result replaces the whole number in the box.
            myIsbnBox.SetISBN = NextTitle(Existing)
        Catch ex As Exception
            ' Matching is on the exact runtime type. FormatException has its own caption; every
            ' other exception type shows the general one.
            Select Case ex.GetType
            Case GetType(System.FormatException)
                MessageBox.Show(ex.Message, "ISBN unvollständig oder falsch:", MessageBoxButtons.OK)
            Case Else
                MessageBox.Show(ex.Message, "Nächste Nummer kann nicht ermittelt werden:", MessageBoxButtons.OK)
            End Select

        End Try
     
    End Sub

    Private Sub StripCheckButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StripCheckButton.Click
        ' Empty input is ignored without a message. Input that fails CheckIfValid is still checked
        ' when cleaning leaves 10 or 13 characters, so a wrong check digit gets a verdict rather
        ' than the format message.
        If StripTextBox.Text <> "" Then
            'Eingabe bereinigen
            Dim IsbnCleared As String = ISBN.ClearString(StripTextBox.Text)
            'Eingabe bereinigen: Weitere Striche entfernen.
            If CheckIfValid(IsbnCleared) Then
                Check(IsbnCleared)
            ElseIf IsbnCleared.Length = 10 Or IsbnCleared.Length = 13 Then
                Check(IsbnCleared)
            Else
                ' Only input that is neither valid nor 10 or 13 characters long ends here.
                MsgBox("'" & IsbnCleared & "' hat falsches Format bzw. ist keine ISBN")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The verdict is chosen by length alone. For example, "0-306-40615-2" loses its hyphens to
    ''' become "0306406152", which has length 10, so its tenth character '2' is compared with what
    ''' CalcCheckDigit10 returns. The message still shows the hyphenated input.
    ''' </summary>
    Private Sub Check(ByVal IsbnString As String)
        'Parameter neu "parsen" da es sonst nicht ganz funktioniert | Eingabe bereinigen: Weitere Striche entfernen.
        Dim ParsedString As String = IsbnString.Replace("-", "")
        'Gültigen Type für Methode ermitteln "DetermineType" hierzu die Länge betrachten.
        If ParsedString.Length = 10 Then
            Dim cd As String = CalcCheckDigit10(ParsedString)
            Dim Typ As String = ISBNType.ISBN10.ToString
            ' Lower-casing the tenth character makes an upper-case and a lower-case letter compare
            ' alike against cd.
            If ParsedString(9).ToString.ToLower() = cd Then
                MsgBox(Typ & " " & IsbnString & " ist gültig (Prüfziffer: " & cd & " korrekt.)")
            Else
                MsgBox(Typ & " " & IsbnString & " ist ungültig (erwartete Prüfziffer: " & cd & " stimmt nicht mit der Eingabe überein.)")
            End If
        Else
            ' Every length other than 10 takes this branch, which reads the thirteenth character
            ' as the check digit.
            Dim cd As String = ISBN.CalcCheckDigit13(ParsedString)
            Dim Typ As String = ISBNType.ISBN13.ToString
            ' This compares a Char with the String cd, which Visual Basic's comparison rules allow
            ' here.
            If ParsedString(12) = cd Then
                MsgBox(Typ & " " & IsbnString & " ist gültig (Prüfziffer: " & cd & " korrekt.)")
            Else
                MsgBox(Typ & " " & IsbnString & " ist ungültig (erwartete Prüfziffer: " & cd & " stimmt nicht mit der Eingabe überein.)")
            End If
        End If
    End Sub

    Private Sub PruefzifferAutomatischBerechnenToolStripMenuItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PruefzifferAutomatischBerechnenToolStripMenuItem.CheckedChanged
        ' A second handler for the same CheckedChanged event (further down) writes the setting.
        ' This one only passes the flag to the box.
        myIsbnBox.AutoCalcCheckDigit = PruefzifferAutomatischBerechnenToolStripMenuItem.Checked
    End Sub

    Private Sub TypeChooseComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypeChooseComboBox.SelectedIndexChanged
        ' Matching is on the displayed text. Any other text leaves the box's type unchanged.
        Dim item As String = TypeChooseComboBox.Text
        Select Case item
            Case "ISBN10"
                myIsbnBox.Type = ISBNType.ISBN10
            Case "ISBN13"
                myIsbnBox.Type = ISBNType.ISBN13
        End Select
    End Sub

    Private Sub OvertakeToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OvertakeToolStripButton.Click
        If StripTextBox.Text <> "" Then
            'Eingabe bereinigen
            Dim IsbnCleared As String = ISBN.ClearString(StripTextBox.Text)
            'Eingabe bereinigen: Weitere Striche entfernen.
            If CheckIfValid(IsbnCleared) Then
                ' The type is taken from the cleaned string before parsing, and the same type is
                ' then given to both FromParse and the box.
                Dim type As ISBNType = DetermineType(IsbnCleared)
                Dim oldIsbn As ISBN = FromParse(IsbnCleared, type)
                ' The box's type is set before the number is handed over, so the number arrives in
                ' a box already switched to its format.
                myIsbnBox.Type = type
                myIsbnBox.SetISBN = oldIsbn
            Else
                ' Chr(13) starts the second line of the message.
                MessageBox.Show("Eingabe muss in einer gültigen Form erfolgen: z.B. xxx-x-xx-xxxxxx-x" & Chr(13) & _
                    "Weitere Informationen dazu finden Sie in der Hilfe oder im Handbuch", "Ungültige Eingabezeichenfolge:")
            End If
        End If
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        ' Application.Exit raises FormClosing, so OnClose still asks for confirmation and saves
        ' the settings.
        Application.Exit()
    End Sub

    Private Sub EanStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EanStripButton.Click
        Try

            ' The strict flag is False here regardless of the menu, so a group number missing from
            ' the list does not stop the barcode.
            Dim myIsbn As New ISBN(myIsbnBox.MomentaryISBN, myIsbnBox.Type, False)
            Dim myEan As New Ean13Barcode2005.Ean13
            With myEan
                .CountryCode = myIsbn.Prefix
                .ProductCode = myIsbn.TitleNumber
                ' The manufacturer code is the two numbers joined as text. For example, group "3"
                ' and publisher "16" give "316".
                .ManufacturerCode = myIsbn.GroupNumber & myIsbn.PublisherNumber
                .ChecksumDigit = myIsbn.CheckDigit
            End With
            Me.Cursor = Cursors.WaitCursor
            ' The white background shows wherever the bitmap leaves pixels uncovered.
            EanPictureBox.BackColor = Color.White
            EanPictureBox.Image = myEan.CreateBitmap
            Me.Cursor = Cursors.Arrow
            ToggleImgMenu(True)
            EanSet = True
            SaveButton.Enabled = True
            ' The default file name uses whatever DefaultExt SaveAsItem_Click last set, so it
            ' follows the most recently chosen image format.
            myImageFileSaveDialog.FileName = "ISBN13 " & myIsbn(True, True) & "." & myImageFileSaveDialog.DefaultExt

        Catch ex As Exception
            MessageBox.Show(ex.Message, "EAN Barcode kann nicht erzeugt werden: ")
        End Try

    End Sub

    Private Sub GroupStripComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupStripComboBox.SelectedIndexChanged
        ' The combo index is used directly as the row index. This holds because Form1_Load filled
        ' the combo from the same table in row order.
        myIsbnBox.GrNrTextBox.Text = TxtParser.GetGroups.Rows(GroupStripComboBox.SelectedIndex).Item("Gruppennummer").ToString
    End Sub

    Private Sub myIsbnBox_OnTypeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles myIsbnBox.OnTypeChanged
        ' The EAN button is offered only for ISBN13 and conversion only for ISBN10, matching
        ' ConvertStripButton_Click, which always parses the box as ISBN10.
        If myIsbnBox.Type = ISBNType.ISBN10 Then
            'in ComboBox Typ ändern
            EanStripButton.Enabled = False
            ' The type combo lists ISBN13 first and ISBN10 second, so index 1 means ISBN10 and 0
            ' means ISBN13. When the index changes, TypeChooseComboBox_SelectedIndexChanged assigns
            ' the same type back to the box.
            TypeChooseComboBox.SelectedIndex = 1
            ConvertStripButton.Enabled = True
        Else
            EanStripButton.Enabled = True
            TypeChooseComboBox.SelectedIndex = 0
            ConvertStripButton.Enabled = False
        End If
    End Sub

    Private Sub ConvertStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertStripButton.Click
        ' An invalid number in the box makes the button do nothing.
        If myIsbnBox.IsValid Then
            'Neue Nummer erzeugen (kein Strict Mode)
            Dim convertedIsbn As ISBN = FromParse(myIsbnBox.MomentaryISBN, ISBNType.ISBN10)
            'Strict-Modus ausschalten.
            convertedIsbn.Strict = False
            'konvertieren
            convertedIsbn = ISBN.Convert(convertedIsbn)
            ' When Convert returns Nothing, the box keeps its current number.
            If convertedIsbn IsNot Nothing Then

                myIsbnBox.SetISBN = convertedIsbn
            End If
        End If
     
    End Sub

    Private Sub RandomButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RandomButton.Click
        Try
            RandomButton.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            ' The prefix is always "978", whatever the prefix box holds. The group is whatever the
            ' box's group field currently contains.
            myIsbnBox.SetISBN = CreateRandomNumber("978", myIsbnBox.GrNrTextBox.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler bei der Zufallszahlenerzeugung:", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Finally re-enables the button and resets the cursor even when generation throws.
            RandomButton.Enabled = True
            Me.Cursor = Cursors.Arrow
        End Try
     
    End Sub

    'Kontextmenu, Bearbeitungsleiste-------------------------------------------------------
    Private Sub KopierenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        ' The clipboard gets the flattened copy on a white background, not the picture box image
        ' itself.
        My.Computer.Clipboard.SetImage(MakeSaveReady)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub SaveAsItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsItem.Click
        'Wenn Standardeinstellungen vorhanden, Standardpfad einsetzen.
        If My.Settings.StandardPfad <> "" Then
            myImageFileSaveDialog.InitialDirectory = My.Settings.StandardPfad
        End If
        'Dateierweiterung Muss hier gesetzt werden um zu überprüfen ob eine angegeben wurde (wichtig!)
        myImageFileSaveDialog.AddExtension = True
        Dim result As DialogResult = myImageFileSaveDialog.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            'Enum mit DialogWerteSumme füllen.(Muss von 1 sein)
            Dim MyImageFormat As System.Drawing.Imaging.ImageFormat
            ' FilterIndex is 1-based, so 1 to 5 follow the order of the dialog's filter entries.
            ' Any other index falls back to BMP. The DefaultExt set in each case also becomes the
            ' extension for the next suggested file name.
            Select Case myImageFileSaveDialog.FilterIndex
                Case 1
                    MyImageFormat = Drawing.Imaging.ImageFormat.Bmp
                    myImageFileSaveDialog.DefaultExt = "bmp"
                Case 2
                    MyImageFormat = Drawing.Imaging.ImageFormat.Jpeg
                    myImageFileSaveDialog.DefaultExt = "jpg"
                Case 3
                    MyImageFormat = Drawing.Imaging.ImageFormat.Gif
                    myImageFileSaveDialog.DefaultExt = "gif"
                Case 4
                    MyImageFormat = Drawing.Imaging.ImageFormat.Png
                    myImageFileSaveDialog.DefaultExt = "png"
                Case 5
                    MyImageFormat = Drawing.Imaging.ImageFormat.Emf
                    myImageFileSaveDialog.DefaultExt = "emf"
                Case Else
                    MyImageFormat = Drawing.Imaging.ImageFormat.Bmp
                    myImageFileSaveDialog.DefaultExt = "bmp"
            End Select
            ' The image is written in the format chosen by filter index, whatever extension the
            ' file name carries.
            MakeSaveReady.Save(myImageFileSaveDialog.FileName, MyImageFormat)
            ' StandardPfad is shared by the image and XML save dialogs, so either one remembers
            ' the folder used last.
            My.Settings.StandardPfad = IO.Path.GetDirectoryName(myImageFileSaveDialog.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Without an argument this uses the picture box image. The new bitmap takes the picture box's
    ''' size, not the image's: the image is drawn unscaled at the top-left, so a larger image is
    ''' clipped and a smaller one leaves white margins. The caller owns the returned bitmap.
    ''' </summary>
    Private Function MakeSaveReady(Optional ByVal ImageToSave As Image = Nothing) As Image
        If ImageToSave Is Nothing Then ImageToSave = EanPictureBox.Image
        'Bild auf weißem Grund (erscheint sonst ohne HG)
        Dim bmSave As New Bitmap(EanPictureBox.Width, EanPictureBox.Height)
        Dim grSave As Graphics = Graphics.FromImage(bmSave)
        grSave.FillRectangle(Brushes.White, New Rectangle(New Point(0, 0), bmSave.Size))
        grSave.DrawImage(ImageToSave, 0, 0)
        ' The Graphics object is disposed before returning, so drawing on the bitmap has finished
        ' when the caller uses it.
        grSave.Dispose()
        Return bmSave
    End Function

    ''' <summary>
    ''' Enables or disables copying and saving of the barcode image together.
    ''' </summary>
    Private Sub ToggleImgMenu(ByVal Flag As Boolean)
        KopierenToolStripMenuItem1.Enabled = Flag
        SaveAsItem.Enabled = Flag
    End Sub
    '---------------

    Private Sub NewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewButton.Click
        ' This is also reached from NewDocStripItem_Click.
        myIsbnBox.Clear()
    End Sub

    Private Sub AusschneidenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusschneidenToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' MomentaryISBN is copied as Unicode text. A clipboard failure is reported, but the
            ' box is still cleared below.
            My.Computer.Clipboard.SetText(myIsbnBox.MomentaryISBN, TextDataFormat.UnicodeText)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' This runs after the Try block, so the number is discarded even when copying failed.
        myIsbnBox.Clear()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub KopierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Same as the cut handler, but the box keeps its number.
            My.Computer.Clipboard.SetText(myIsbnBox.MomentaryISBN, TextDataFormat.UnicodeText)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub EinfügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinfügenToolStripMenuItem.Click
        Dim Isbn As String = My.Computer.Clipboard.GetText(TextDataFormat.UnicodeText)
        Try
            ' Pasted text that parses goes straight into the box. Anything that fails is put into
            ' the check text box instead, where it can be examined with StripCheckButton.
            myIsbnBox.SetISBN = FromParse(Isbn, DetermineType(Isbn))
        Catch ex As Exception
            Try
                StripTextBox.Text = Isbn
            Catch ex2 As Exception
                MessageBox.Show(ex2.Message, "Fehler beim Einfügen:")
            End Try

        End Try
    End Sub

    Private Sub PrefixFestStrip_CheckedChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrefixFestStrip.CheckedChanged
        If PrefixFestStrip.Checked Then
            ' Only non-empty numeric text in the strip box becomes the default prefix. Otherwise
            ' the prefix currently in the box is fixed instead.
            If PrefixStripTextBox.Text <> "" And IsNumeric(PrefixStripTextBox.Text) Then
                Try
                    myIsbnBox.DefaultPrefix = PrefixStripTextBox.Text
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    myIsbnBox.DefaultPrefix = myIsbnBox.PreTextBox.Text
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            ' An empty string removes the fixed prefix.
            myIsbnBox.DefaultPrefix = ""
        End If
    End Sub

    Private Sub GroupFestStrip_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFestStrip.CheckedChanged
        ' The group is fixed only once Me.Created is true, and the same row is stored as the
        ' default group number. In every other case the else branch runs, which clears the fixed
        ' group but keeps the group field's text.
        If GroupFestStrip.Checked And Me.Created Then
            Try
                ' As in GroupStripComboBox_SelectedIndexChanged, the combo index selects the table
                ' row.
                myIsbnBox.DefaultGroupNumber = TxtParser.GetGroups.Rows(GroupStripComboBox.SelectedIndex).Item("Gruppennummer").ToString
                My.Settings.Standard_Gruppennummer = TxtParser.GetGroups.Rows(GroupStripComboBox.SelectedIndex).Item("Gruppennummer").ToString
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Dim GruppenNr As String = myIsbnBox.GrNrTextBox.Text
            myIsbnBox.DefaultGroupNumber = ""
            myIsbnBox.GrNrTextBox.Text = GruppenNr
        End If
    End Sub

    Private Sub PublisherFestStrip_CheckedChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles PublisherFestStrip.CheckedChanged
        If PublisherFestStrip.Checked Then
            ' This uses the same rule as the prefix: numeric text from the strip box, otherwise
            ' the publisher number currently in the box.
            If PublisherStripTextBox.Text <> "" And IsNumeric(PublisherStripTextBox.Text) Then
                Try
                    myIsbnBox.DefaultPublisherNumber = PublisherStripTextBox.Text
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    myIsbnBox.DefaultPublisherNumber = myIsbnBox.PubNrTextBox.Text
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            ' An empty string removes the fixed publisher number.
            myIsbnBox.DefaultPublisherNumber = ""
        End If
    End Sub

    Private Sub NewDocStripItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewDocStripItem.Click
        NewButton_Click(sender, e)
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Before any barcode has been drawn, the button does nothing.
        If EanSet Then
            SaveAsItem_Click(sender, e)
        End If
    End Sub

    Private Sub myIsbnBox_OnEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles myIsbnBox.OnEnterPressed
        ' While its menu item is checked, Enter clears the number but keeps the group number.
        If EnterTasteLöschtAlteNummerToolStripMenuItem.Checked Then
            ' The group text is read before Clear and written back afterwards.
            Dim GruppenNr As String = myIsbnBox.GrNrTextBox.Text
            myIsbnBox.Clear()
            myIsbnBox.GrNrTextBox.Text = GruppenNr
        End If
    End Sub

    Private Sub ÜberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UeberToolStripMenuItem.Click
        IsbnAboutBox.ShowDialog()
    End Sub

    Private Sub myIsbnBox_OnValid(ByVal sender As Object, ByVal e As System.EventArgs) Handles myIsbnBox.OnValidNumberEntered
        ' Items are compared as strings, so the same ISBN is not added twice.
        If AutomatischZurListeHinzuToolStripMenuItem.Checked AndAlso Not IsbnListBox.Items.Contains(myIsbnBox.MomentaryISBN) Then
            IsbnListBox.Items.Add(myIsbnBox.MomentaryISBN)
        End If
    End Sub

#Region "Xml Export"
    Private Sub ExportierenStripItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportierenStripItem.Click
        ' This exports the whole history. ExportierenToolStripMenuItem_Click exports only the
        ' selected entries.
        If My.Settings.StandardPfad <> "" Then
            myXmlSaveFileDialog.InitialDirectory = My.Settings.StandardPfad
        End If
        Dim result As DialogResult = myXmlSaveFileDialog.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            'Items in Collection übertragen.
            Dim IsbnCollection As New Collection
            Dim aString As String
            For Each aString In IsbnListBox.Items
                IsbnCollection.Add(aString)
            Next
            'RootNode anhängen an XmlDoc
            AppendList(CreateXmlDoc(), IsbnCollection).Save(myXmlSaveFileDialog.FileName)
            My.Settings.StandardPfad = IO.Path.GetDirectoryName(myXmlSaveFileDialog.FileName)
        End If
    End Sub
    'Leeres Xml-Doc erzeugen.
    Private Function CreateXmlDoc() As Xml.XmlDocument
        Dim myXmlDoc As New Xml.XmlDocument
        Dim xnode As Xml.XmlNode
        ' The declaration has version 1.0, no encoding attribute and standalone set to "yes".
        xnode = myXmlDoc.CreateXmlDeclaration("1.0", Nothing, "yes")
        myXmlDoc.AppendChild(xnode)
        Return myXmlDoc
    End Function

    ''' <summary>
    ''' Adds an Isbn_Nummern root element to the document, then one ISBN element for each entry in
    ''' ItemCollection. When the EAN image setting is on, it also writes a barcode image file for
    ''' each entry. Progress is shown in a new ProgressDialog. The same document is returned, ready
    ''' to be saved.
    ''' </summary>
    Private Function AppendList(ByVal myXmlDoc As Xml.XmlDocument, ByVal ItemCollection As Collection) As System.Xml.XmlDocument
        Dim myProgressDialog As New ProgressDialog
        'Stringvariable 
        Dim my_Isbn As String
        Dim myElement As System.Xml.XmlElement
        Dim myRoot As System.Xml.XmlNode
        Dim my_Ean As Ean13Barcode2005.Ean13
        Dim my_ImgFormat As System.Drawing.Imaging.ImageFormat
        Dim myIsbn13 As ISBN

        ' The guard and the progress maximum use the whole history count, even when only the
        ' selected items are passed in. With an empty history only the declaration and the empty
        ' root element are returned.
        'RootElement anlegen
        myXmlDoc.AppendChild(myXmlDoc.CreateElement("Isbn_Nummern"))
        If IsbnListBox.Items.Count >= 1 Then
            Me.Cursor = Cursors.WaitCursor
            myProgressDialog.DialogProgressBar.Step = 1
            myProgressDialog.DialogProgressBar.Maximum = IsbnListBox.Items.Count
            myProgressDialog.Show()
            'RootNode bestimmen
            myRoot = myXmlDoc.DocumentElement

            ' Each entry becomes an ISBN element whose text is the number and whose BarcodeImage
            ' attribute is the number followed by the standard extension. For example,
            ' "9783161484100" with ".png" gives "9783161484100.png".
            For Each my_Isbn In ItemCollection
                'Element "ISBN" erzeugen und innertext setzen.
                myElement = myXmlDoc.CreateElement("ISBN")
                myElement.InnerText = my_Isbn
                'Attribut Dateinamen setzen - Erweiterung aus Settings.
                myElement.SetAttribute("BarcodeImage", my_Isbn & My.Settings.StandardErweiterung)

                myProgressDialog.ProgressLabel.Text = "Xml geschrieben."

                If My.Settings.EAN_Bild_mit_Xml_speichern Then
                    ' Each entry is parsed with the type worked out from its own text.
                    myIsbn13 = FromParse(my_Isbn, DetermineType(my_Isbn))
                    my_Ean = New Ean13Barcode2005.Ean13
                    myProgressDialog.ProgressLabel.Text = ""

                    With my_Ean
                        .CountryCode = myIsbn13.Prefix
                        .ProductCode = myIsbn13.TitleNumber
                        ' This uses the same field mapping as EanStripButton_Click.
                        .ManufacturerCode = myIsbn13.GroupNumber & myIsbn13.PublisherNumber
                        .ChecksumDigit = myIsbn13.CheckDigit
                    End With

                    ' The extension setting picks the image format. An unknown extension writes
                    ' BMP data while the file keeps that extension.
                    Select Case My.Settings.StandardErweiterung
                        Case ".bmp"
                            my_ImgFormat = Drawing.Imaging.ImageFormat.Bmp
                        Case ".jpg"
                            my_ImgFormat = Drawing.Imaging.ImageFormat.Jpeg
                        Case ".gif"
                            my_ImgFormat = Drawing.Imaging.ImageFormat.Gif
                        Case ".png"
                            my_ImgFormat = Drawing.Imaging.ImageFormat.Png
                        Case ".emf"
                            my_ImgFormat = Drawing.Imaging.ImageFormat.Emf
                        Case Else
                            my_ImgFormat = Drawing.Imaging.ImageFormat.Bmp
                    End Select
                    'wenn datei nicht existiert
                    If Not IO.File.Exists(my_Isbn & My.Settings.StandardErweiterung) Then
                        ' Using disposes both the raw barcode and its white-backed copy once the
                        ' file is written.
                        Using eanImage As Image = my_Ean.CreateBitmap, saveImage As Image = MakeSaveReady(eanImage)
                            saveImage.Save(my_Isbn & My.Settings.StandardErweiterung, my_ImgFormat)
                        End Using
                        'progessbar display
                        myProgressDialog.ProgressLabel.Text = "Bild gespeichert: " & my_Isbn & My.Settings.StandardErweiterung
                    Else
                        myProgressDialog.ProgressLabel.Text = "Übersprungen - Datei existiert bereits: " & my_Isbn & My.Settings.StandardErweiterung
                    End If
                    myProgressDialog.Refresh()
                End If

                myProgressDialog.DialogProgressBar.Increment(1)
                Me.Refresh()
                myProgressDialog.Refresh()
                myProgressDialog.ProgressLabel.Text = "Xml wird geschrieben."
                myProgressDialog.Refresh()
                ' The element is appended after any image work, so the XML keeps the collection's
                ' order.
                myRoot.AppendChild(myElement)
                myProgressDialog.ProgressLabel.Text = "Xml geschrieben."
            Next
        End If
        Me.Cursor = Cursors.Arrow
        Return myXmlDoc
    End Function
#End Region

    Private Sub AddtoListBoxButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToListBoxButton.Click
        ' And does not short-circuit, so both conditions are always evaluated. An entry is added
        ' only when it is valid and not already listed.
        If Not IsbnListBox.Items.Contains(myIsbnBox.MomentaryISBN) And myIsbnBox.IsValid Then
            IsbnListBox.Items.Add(myIsbnBox.MomentaryISBN)
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables every history context-menu item together.
    ''' </summary>
    Private Sub ToggleListBoxContextMenu(ByVal Flag As Boolean)
        LöschenToolStripMenuItem.Enabled = Flag
        AlleLöschenToolStripMenuItem.Enabled = Flag
        ExportierenStripItem.Enabled = Flag
        EanErzeugenToolStripMenuItem.Enabled = Flag
    End Sub

    Private Sub ListBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IsbnListBox.SelectedIndexChanged
        ' The menu items depend on whether the list has entries, not on whether one is selected.
        If IsbnListBox.Items.Count > 0 Then
            ToggleListBoxContextMenu(True)
        Else : ToggleListBoxContextMenu(False)
        End If
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        ' The list is rebuilt from a copy because removing entries from Items while enumerating
        ' SelectedItems would change the collection being enumerated. For example, with A, B and C
        ' where B is selected, the copy becomes A and C, and the list is refilled with those.
        Dim NewColl As New ObjectModel.Collection(Of String)
        Dim aObj As Object
        Dim aString As String
        For Each aObj In IsbnListBox.Items
            NewColl.Add(aObj.ToString)
        Next

        For Each aObj In IsbnListBox.SelectedItems
            ' Remove drops only the first matching string. The add paths check Contains, so
            ' entries are normally unique.
            NewColl.Remove(aObj.ToString)
        Next

        IsbnListBox.Items.Clear()
        For Each aString In NewColl
            IsbnListBox.Items.Add(aString)
        Next
        ' The rebuilt list starts with no selection, so the menu strip is disabled until
        ' IsbnListBox_Click enables it again.
        If IsbnListBox.SelectedIndex = -1 Then
            ListBoxMenuStrip.Enabled = False
        End If
    End Sub

    Private Sub AlleLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlleLöschenToolStripMenuItem.Click
        ' Clearing removes the selection as well, so the menu strip is disabled.
        IsbnListBox.Items.Clear()
        If IsbnListBox.SelectedIndex = -1 Then
            ListBoxMenuStrip.Enabled = False
        End If
    End Sub

    Private Sub EanErzeugenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EanErzeugenToolStripMenuItem.Click
        If IsbnListBox.SelectedIndex <> -1 Then
            ' The selected entry is parsed with its own type and loaded into the box.
            myIsbnBox.SetISBN = FromParse(IsbnListBox.SelectedItem.ToString, DetermineType(IsbnListBox.SelectedItem.ToString))
            If myIsbnBox.Type = ISBNType.ISBN13 Then
                ' A barcode is drawn only for ISBN13 entries, in line with EanStripButton only
                ' being enabled for that type.
                EanStripButton_Click(Me, e)
            End If
        End If
    End Sub

    Private Sub ExportierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportierenToolStripMenuItem.Click
        If My.Settings.StandardPfad <> "" Then
            myXmlSaveFileDialog.InitialDirectory = My.Settings.StandardPfad
        End If
        Dim result As DialogResult = myXmlSaveFileDialog.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            'Items in Collection übertragen.
            Dim IsbnCollection As New Collection
            Dim aString As String
            ' Only the selected entries go into the export.
            For Each aString In IsbnListBox.SelectedItems
                IsbnCollection.Add(aString)
            Next
            'RootNode anhängen an XmlDoc
            AppendList(CreateXmlDoc, IsbnCollection).Save(myXmlSaveFileDialog.FileName)
            My.Settings.StandardPfad = IO.Path.GetDirectoryName(myXmlSaveFileDialog.FileName)
        End If
    End Sub

    Private Sub OverTakeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverTakeButton.Click
        Try
            ' With nothing selected, SelectedItem is Nothing, the ToString call throws, and the
            ' message box reports it.
            myIsbnBox.SetISBN = FromParse(IsbnListBox.SelectedItem.ToString, DetermineType(IsbnListBox.SelectedItem.ToString))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler beim Übernehmen aus History:", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
       
    End Sub

    Private Sub EinstellungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinstellungenToolStripMenuItem.Click
        ' The dialog is modal. Closing it raises FormClosed, which runs OnOptionsChange and so
        ' LoadSettings.
        myOptionsDialog.ShowDialog()

    End Sub

    Private Sub OnOptionsChange(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' This reapplies whatever the options dialog stored, through the same path as start-up.
        LoadSettings()
    End Sub
    Private Sub WährendDerEingabePrüfenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WährendDerEingabePrüfenToolStripMenuItem.CheckedChanged
        ' The box takes the flag at once, but the setting is stored only once Me.Created is true.
        myIsbnBox.AutoCheck = WährendDerEingabePrüfenToolStripMenuItem.Checked
        If Me.Created Then
            My.Settings.Pruefung_waehrend_Eingabe = WährendDerEingabePrüfenToolStripMenuItem.Checked
        End If
    End Sub

    Private Sub PruefzifferAutomatischBerechnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PruefzifferAutomatischBerechnenToolStripMenuItem.CheckedChanged
        ' This is the second CheckedChanged handler for this item. It only writes the setting, and
        ' only once Me.Created is true.
        If Me.Created Then
            My.Settings.Automatische_Pruefziffer = PruefzifferAutomatischBerechnenToolStripMenuItem.Checked
        End If

    End Sub

    Private Sub EnterTasteLöschtAlteNummerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterTasteLöschtAlteNummerToolStripMenuItem.CheckedChanged
        If Me.Created Then
            My.Settings.Enter_loescht_Feld = EnterTasteLöschtAlteNummerToolStripMenuItem.Checked
        End If
    End Sub

    Private Sub AutomatischZurListeHinzuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutomatischZurListeHinzuToolStripMenuItem.CheckedChanged
        If Me.Created Then
            My.Settings.Automatisch_hinzufuegen = AutomatischZurListeHinzuToolStripMenuItem.Checked
        End If
    End Sub

    Private Sub OnClose(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Einstellungen speichern
        If My.Settings.Vor_Beenden_Nachfragen Then
            ' No is the default button, so pressing Enter keeps the program open.
            Dim result As DialogResult = MessageBox.Show("Wollen Sie das Programm wirklich beenden?", "Programm Beenden:", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If result <> Windows.Forms.DialogResult.Yes Then
                e.Cancel = True
            Else
                e.Cancel = False
                My.Settings.Save()
            End If
        End If
        Try
            ' Closing the options dialog disposes it, so this happens only when the program ends.
            If Not e.Cancel Then myOptionsDialog.Close()
            ' This closes the default ProgressDialog instance. Any exception from either Close is
            ' swallowed.
            ProgressDialog.Close()

        Catch ex As Exception
            'Wenn schon geschlossen, nur Exception abfangen - Sonst exception.
        End Try

        ' The settings are saved even when closing was cancelled above.
        My.Settings.Save()
    End Sub

    Private Sub PrefixFestStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrefixFestStrip.Click
        ' The fixed-field checks are stored only on Click. Their CheckedChanged handlers never
        ' write settings, so LoadSettings setting the checks does not overwrite the stored values.
        My.Settings.Prefix_Festsetzen = PrefixFestStrip.Checked
    End Sub

    Private Sub GroupFestStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFestStrip.Click
        My.Settings.Gruppennummer_festsetzen = GroupFestStrip.Checked
    End Sub

    Private Sub PublisherFestStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PublisherFestStrip.Click
        My.Settings.Verlagsnummer_festsetzen = PublisherFestStrip.Checked
    End Sub

    Private Sub PrefixStripTextBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrefixStripTextBox.Click
        ' The text is stored when the box is clicked, not on every edit.
        My.Settings.Standard_Prefix = PrefixStripTextBox.Text
    End Sub

    Private Sub PublisherStripTextBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PublisherStripTextBox.Click
        ' The text is stored when the box is clicked, not on every edit.
        My.Settings.Standard_Verlagsnummer = PublisherStripTextBox.Text
    End Sub

    Private Sub IsbnListBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IsbnListBox.Click
        ' The menu strip is usable only when the list has entries and one is selected.
        If IsbnListBox.Items.Count < 1 Or IsbnListBox.SelectedIndex = -1 Then
            ListBoxMenuStrip.Enabled = False
        Else : ListBoxMenuStrip.Enabled = True
        End If

    End Sub

    Private Sub StripTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles StripTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the check text box runs the same check as the button.
            StripCheckButton_Click(Me, New EventArgs)
        End If
    End Sub

 
    Private Sub AufWerkseinstellungenZurücksetzenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufWerkseinstellungenZurücksetzenToolStripMenuItem.Click
        Dim result As DialogResult = MessageBox.Show("Wollen Sie wirklich die aktuellen Einstellungen verwefen" & Chr(13) & Chr(10) & _
        "und das Programm auf Werkseinstellung zurücksetzen?", "Zurücksetzen:", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = Windows.Forms.DialogResult.Yes Then
            ' Reset restores the default values, and LoadSettings then reloads them and applies
            ' them to the menus, the fixed fields and the box.
            My.Settings.Reset()
            LoadSettings()
        End If
    End Sub
End Class
