<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim InputNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eingabe")
        Dim OutputNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ausgabe")
        Dim PropertyNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Allg. Einstellungen")
        Dim SetupNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Einstellungen", New System.Windows.Forms.TreeNode() {InputNode, OutputNode, PropertyNode})
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.InputGroupBox = New System.Windows.Forms.GroupBox
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.OutputGroupBox = New System.Windows.Forms.GroupBox
        Me.DurchsuchenButton = New System.Windows.Forms.Button
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.pathTextBox = New System.Windows.Forms.TextBox
        Me.AllgGroupBox = New System.Windows.Forms.GroupBox
        Me.AskEndCheck = New System.Windows.Forms.CheckBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.PubCheck = New System.Windows.Forms.CheckBox
        Me.GroupCheck = New System.Windows.Forms.CheckBox
        Me.PreCheck = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.myFolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.InputGroupBox.SuspendLayout()
        Me.OutputGroupBox.SuspendLayout()
        Me.AllgGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(244, 164)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(175, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(81, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Übernehmen"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel_Button.Location = New System.Drawing.Point(92, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(78, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(173, 17)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "Gruppennummern nur laut Liste"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(163, 17)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "Während der Eingabe prüfen"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Location = New System.Drawing.Point(6, 65)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(181, 17)
        Me.CheckBox3.TabIndex = 3
        Me.CheckBox3.Text = "Prüfziffer automatisch berechnen"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Location = New System.Drawing.Point(7, 89)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(160, 17)
        Me.CheckBox4.TabIndex = 4
        Me.CheckBox4.Text = "[Enter] Taste löscht Eingabe"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Location = New System.Drawing.Point(6, 112)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(195, 17)
        Me.CheckBox5.TabIndex = 5
        Me.CheckBox5.Text = "Gültige Nummern automatisch hinzu"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'InputGroupBox
        '
        Me.InputGroupBox.Controls.Add(Me.CheckBox1)
        Me.InputGroupBox.Controls.Add(Me.CheckBox5)
        Me.InputGroupBox.Controls.Add(Me.CheckBox2)
        Me.InputGroupBox.Controls.Add(Me.CheckBox4)
        Me.InputGroupBox.Controls.Add(Me.CheckBox3)
        Me.InputGroupBox.Location = New System.Drawing.Point(165, 12)
        Me.InputGroupBox.Name = "InputGroupBox"
        Me.InputGroupBox.Size = New System.Drawing.Size(254, 140)
        Me.InputGroupBox.TabIndex = 6
        Me.InputGroupBox.TabStop = False
        Me.InputGroupBox.Text = "Eingabeoptionen"
        Me.InputGroupBox.Visible = False
        '
        'TreeView1
        '
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TreeView1.Location = New System.Drawing.Point(13, 13)
        Me.TreeView1.Name = "TreeView1"
        InputNode.Name = "InputNode"
        InputNode.Text = "Eingabe"
        OutputNode.Name = "OutputNode"
        OutputNode.Text = "Ausgabe"
        PropertyNode.Name = "PropertyNode"
        PropertyNode.Text = "Allg. Einstellungen"
        SetupNode.Name = "SetupNode"
        SetupNode.Text = "Einstellungen"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {SetupNode})
        Me.TreeView1.Size = New System.Drawing.Size(146, 139)
        Me.TreeView1.TabIndex = 7
        '
        'OutputGroupBox
        '
        Me.OutputGroupBox.Controls.Add(Me.Label3)
        Me.OutputGroupBox.Controls.Add(Me.ComboBox1)
        Me.OutputGroupBox.Controls.Add(Me.DurchsuchenButton)
        Me.OutputGroupBox.Controls.Add(Me.CheckBox7)
        Me.OutputGroupBox.Controls.Add(Me.CheckBox6)
        Me.OutputGroupBox.Controls.Add(Me.Label1)
        Me.OutputGroupBox.Controls.Add(Me.pathTextBox)
        Me.OutputGroupBox.Location = New System.Drawing.Point(165, 12)
        Me.OutputGroupBox.Name = "OutputGroupBox"
        Me.OutputGroupBox.Size = New System.Drawing.Size(254, 140)
        Me.OutputGroupBox.TabIndex = 8
        Me.OutputGroupBox.TabStop = False
        Me.OutputGroupBox.Text = "Ausgabeoptionen"
        Me.OutputGroupBox.Visible = False
        '
        'DurchsuchenButton
        '
        Me.DurchsuchenButton.Enabled = False
        Me.DurchsuchenButton.Location = New System.Drawing.Point(86, 56)
        Me.DurchsuchenButton.Name = "DurchsuchenButton"
        Me.DurchsuchenButton.Size = New System.Drawing.Size(88, 23)
        Me.DurchsuchenButton.TabIndex = 4
        Me.DurchsuchenButton.Text = "Durchsuchen..."
        Me.DurchsuchenButton.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(6, 84)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(239, 17)
        Me.CheckBox7.TabIndex = 3
        Me.CheckBox7.Text = "Bei XML-Export immer EAN-Bild mitspeichern."
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(180, 34)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox6.TabIndex = 2
        Me.CheckBox6.Text = "Ändern"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Standardverzeichnis:"
        '
        'pathTextBox
        '
        Me.pathTextBox.Enabled = False
        Me.pathTextBox.Location = New System.Drawing.Point(6, 32)
        Me.pathTextBox.Name = "pathTextBox"
        Me.pathTextBox.Size = New System.Drawing.Size(168, 20)
        Me.pathTextBox.TabIndex = 0
        '
        'AllgGroupBox
        '
        Me.AllgGroupBox.Controls.Add(Me.AskEndCheck)
        Me.AllgGroupBox.Controls.Add(Me.TextBox3)
        Me.AllgGroupBox.Controls.Add(Me.TextBox2)
        Me.AllgGroupBox.Controls.Add(Me.TextBox1)
        Me.AllgGroupBox.Controls.Add(Me.PubCheck)
        Me.AllgGroupBox.Controls.Add(Me.GroupCheck)
        Me.AllgGroupBox.Controls.Add(Me.PreCheck)
        Me.AllgGroupBox.Controls.Add(Me.Label2)
        Me.AllgGroupBox.Location = New System.Drawing.Point(165, 12)
        Me.AllgGroupBox.Name = "AllgGroupBox"
        Me.AllgGroupBox.Size = New System.Drawing.Size(254, 140)
        Me.AllgGroupBox.TabIndex = 9
        Me.AllgGroupBox.TabStop = False
        Me.AllgGroupBox.Text = "Allg. Einstellungen"
        Me.AllgGroupBox.Visible = False
        '
        'AskEndCheck
        '
        Me.AskEndCheck.AutoSize = True
        Me.AskEndCheck.Location = New System.Drawing.Point(9, 109)
        Me.AskEndCheck.Name = "AskEndCheck"
        Me.AskEndCheck.Size = New System.Drawing.Size(168, 17)
        Me.AskEndCheck.TabIndex = 7
        Me.AskEndCheck.Text = "Vor dem Beenden nachfragen"
        Me.AskEndCheck.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(117, 82)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(69, 20)
        Me.TextBox3.TabIndex = 6
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(117, 61)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(69, 20)
        Me.TextBox2.TabIndex = 5
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(117, 38)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(69, 20)
        Me.TextBox1.TabIndex = 4
        '
        'PubCheck
        '
        Me.PubCheck.AutoSize = True
        Me.PubCheck.Location = New System.Drawing.Point(9, 86)
        Me.PubCheck.Name = "PubCheck"
        Me.PubCheck.Size = New System.Drawing.Size(98, 17)
        Me.PubCheck.TabIndex = 3
        Me.PubCheck.Text = "Verlagsnummer"
        Me.PubCheck.UseVisualStyleBackColor = True
        '
        'GroupCheck
        '
        Me.GroupCheck.AutoSize = True
        Me.GroupCheck.Location = New System.Drawing.Point(9, 62)
        Me.GroupCheck.Name = "GroupCheck"
        Me.GroupCheck.Size = New System.Drawing.Size(104, 17)
        Me.GroupCheck.TabIndex = 2
        Me.GroupCheck.Text = "Gruppennummer"
        Me.GroupCheck.UseVisualStyleBackColor = True
        '
        'PreCheck
        '
        Me.PreCheck.AutoSize = True
        Me.PreCheck.Location = New System.Drawing.Point(9, 38)
        Me.PreCheck.Name = "PreCheck"
        Me.PreCheck.Size = New System.Drawing.Size(52, 17)
        Me.PreCheck.TabIndex = 1
        Me.PreCheck.Text = "Präfix"
        Me.PreCheck.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Festgesetzte Felder:"
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteCustomSource.AddRange(New String() {".bmp", ".jpg", ".gif", ".png", ".emf"})
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {".bmp", ".jpg", ".gif", ".png", ".emf"})
        Me.ComboBox1.Location = New System.Drawing.Point(58, 107)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox1.TabIndex = 5
        Me.ComboBox1.Text = ".bmp"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Dateityp:"
        '
        'OptionsDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(431, 205)
        Me.Controls.Add(Me.OutputGroupBox)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.InputGroupBox)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.AllgGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Einstellungen"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.InputGroupBox.ResumeLayout(False)
        Me.InputGroupBox.PerformLayout()
        Me.OutputGroupBox.ResumeLayout(False)
        Me.OutputGroupBox.PerformLayout()
        Me.AllgGroupBox.ResumeLayout(False)
        Me.AllgGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents InputGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents OutputGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents DurchsuchenButton As System.Windows.Forms.Button
    Friend WithEvents myFolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents AllgGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents PubCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PreCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AskEndCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox

End Class
