''' <summary>
''' Shows the application's settings in a dialog whose tree switches between three panels, and
''' writes the user's choices back to My.Settings. Load reloads the stored settings and fills the
''' controls. Most check boxes and the combo box write to My.Settings at once in their change
''' handlers, while the path box and the three fixed-field text boxes are copied only in the OK
''' handler, which then saves to disk. Cancel only closes, so values already set by handlers stay in
''' memory until the next Load reloads them.
''' </summary>
Public Class OptionsDialog
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Settings speichern
        Try
            ' The path box and the three boxes of the fixed fields have no change handler, so
            ' their text is copied here. All other choices are already in My.Settings from their
            ' handlers.
            My.Settings.StandardPfad = pathTextBox.Text
            My.Settings.Standard_Prefix = TextBox1.Text
            My.Settings.Standard_Gruppennummer = TextBox2.Text
            My.Settings.Standard_Verlagsnummer = TextBox3.Text

            My.Settings.Save()
        Catch ex As Exception
            ' A failed save is only reported: the dialog still closes with OK below, and the
            ' in-memory values remain changed.
            MessageBox.Show("Fehler beim Schreiben der Einstellungsdatei: " + ex.Message, "Unerwarteter Fehler beim Speichern:", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Nothing is reloaded here, so check box and combo box changes made before Cancel stay in
        ' My.Settings for the session until the next Reload.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Panels are chosen by node name, so any node other than the two named ones (including a
        ' renamed one) shows the general panel.
        Select Case e.Node.Name
            Case "InputNode"
                InputGroupBox.Visible = True
                OutputGroupBox.Visible = False
                AllgGroupBox.Visible = False
            Case "OutputNode"
                InputGroupBox.Visible = False
                OutputGroupBox.Visible = True
                AllgGroupBox.Visible = False
            Case Else
                InputGroupBox.Visible = False
                OutputGroupBox.Visible = False
                AllgGroupBox.Visible = True
        End Select
    End Sub

    Private Sub OptionsDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Reload discards in-memory values left by an earlier cancelled opening, so the controls
        ' show what was last saved.
        My.Settings.Reload()

        Me.Cursor = Cursors.WaitCursor

        pathTextBox.Text = My.Settings.StandardPfad
        ' Setting Checked raises CheckedChanged when it differs from the control's current state,
        ' and the handler writes the same value straight back, so loading causes no net change.
        CheckBox1.Checked = My.Settings.GruppenNummern_nur_laut_Liste
        CheckBox2.Checked = My.Settings.Pruefung_waehrend_Eingabe
        CheckBox3.Checked = My.Settings.Automatische_Pruefziffer
        CheckBox4.Checked = My.Settings.Enter_loescht_Feld
        CheckBox5.Checked = My.Settings.Automatisch_hinzufuegen
        CheckBox7.Checked = My.Settings.EAN_Bild_mit_Xml_speichern
        ComboBox1.SelectedItem = My.Settings.StandardErweiterung
        AskEndCheck.Checked = My.Settings.Vor_Beenden_Nachfragen
        PreCheck.Checked = My.Settings.Prefix_Festsetzen
        GroupCheck.Checked = My.Settings.Gruppennummer_festsetzen
        PubCheck.Checked = My.Settings.Verlagsnummer_festsetzen
        TextBox1.Text = My.Settings.Standard_Prefix
        TextBox2.Text = My.Settings.Standard_Gruppennummer
        TextBox3.Text = My.Settings.Standard_Verlagsnummer

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        My.Settings.GruppenNummern_nur_laut_Liste = CheckBox1.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        My.Settings.Pruefung_waehrend_Eingabe = CheckBox2.Checked
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        My.Settings.Automatische_Pruefziffer = CheckBox3.Checked
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        My.Settings.Enter_loescht_Feld = CheckBox4.Checked
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        My.Settings.Automatisch_hinzufuegen = CheckBox5.Checked
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        ' This box has no setting of its own and is not set on load; it only unlocks manual
        ' editing of the path and the browse button.
        pathTextBox.Enabled = CheckBox6.Checked
        DurchsuchenButton.Enabled = CheckBox6.Checked
    End Sub

    Private Sub DurchsuchenButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DurchsuchenButton.Click
        ' With an empty stored path the browser opens at its own default folder.
        If My.Settings.StandardPfad <> "" Then myFolderBrowser.SelectedPath = My.Settings.StandardPfad

        If myFolderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' The browsed folder goes into the setting at once, unlike typing into the box, and
            ' the box is updated so the copy on OK writes back the same folder.
            My.Settings.StandardPfad = myFolderBrowser.SelectedPath
            pathTextBox.Text = My.Settings.StandardPfad
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        My.Settings.EAN_Bild_mit_Xml_speichern = CheckBox7.Checked
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The setting stores the item's text, and Load selects it again by that same value.
        My.Settings.StandardErweiterung = ComboBox1.SelectedItem.ToString
    End Sub

    Private Sub AskEndCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AskEndCheck.CheckedChanged
        My.Settings.Vor_Beenden_Nachfragen = AskEndCheck.Checked
    End Sub

    Private Sub PreCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreCheck.CheckedChanged
        ' The flag is kept here, but the fixed prefix text itself is saved only on OK; the group
        ' and publisher pairs below follow the same split.
        My.Settings.Prefix_Festsetzen = PreCheck.Checked
    End Sub

    Private Sub GroupCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupCheck.CheckedChanged
        My.Settings.Gruppennummer_festsetzen = GroupCheck.Checked
    End Sub

    Private Sub PubCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PubCheck.CheckedChanged
        My.Settings.Verlagsnummer_festsetzen = PubCheck.Checked
    End Sub
End Class
