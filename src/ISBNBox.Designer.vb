<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ISBNBox
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.components = New System.ComponentModel.Container()
        Me.PreTextBox = New System.Windows.Forms.TextBox()
        Me.GrNrTextBox = New System.Windows.Forms.TextBox()
        Me.GruppenmenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.PubNrTextBox = New System.Windows.Forms.TextBox()
        Me.TtlTextBox = New System.Windows.Forms.TextBox()
        Me.CheckTextBox = New System.Windows.Forms.TextBox()
        Me.CheckDigitMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CalcCheckDigitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GruppenmenuStrip.SuspendLayout()
        Me.CheckDigitMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'PreTextBox
        '
        Me.PreTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PreTextBox.Location = New System.Drawing.Point(0, 1)
        Me.PreTextBox.MaxLength = 3
        Me.PreTextBox.Name = "PreTextBox"
        Me.PreTextBox.Size = New System.Drawing.Size(21, 13)
        Me.PreTextBox.TabIndex = 0
        Me.PreTextBox.Text = "978"
        Me.PreTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GrNrTextBox
        '
        Me.GrNrTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrNrTextBox.ContextMenuStrip = Me.GruppenmenuStrip
        Me.GrNrTextBox.Location = New System.Drawing.Point(27, 1)
        Me.GrNrTextBox.MaxLength = 5
        Me.GrNrTextBox.Name = "GrNrTextBox"
        Me.GrNrTextBox.Size = New System.Drawing.Size(33, 13)
        Me.GrNrTextBox.TabIndex = 1
        Me.GrNrTextBox.Text = "3"
        Me.GrNrTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GruppenmenuStrip
        '
        Me.GruppenmenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator1, Me.GroupComboBox})
        Me.GruppenmenuStrip.Name = "GruppenmenuStrip"
        Me.GruppenmenuStrip.Size = New System.Drawing.Size(182, 57)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Enabled = False
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItem1.Text = "Gruppennummer"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(178, 6)
        '
        'GroupComboBox
        '
        Me.GroupComboBox.AutoToolTip = True
        Me.GroupComboBox.DropDownWidth = 190
        Me.GroupComboBox.MaxDropDownItems = 16
        Me.GroupComboBox.Name = "GroupComboBox"
        Me.GroupComboBox.Size = New System.Drawing.Size(121, 21)
        '
        'PubNrTextBox
        '
        Me.PubNrTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PubNrTextBox.Location = New System.Drawing.Point(66, 1)
        Me.PubNrTextBox.MaxLength = 7
        Me.PubNrTextBox.Name = "PubNrTextBox"
        Me.PubNrTextBox.Size = New System.Drawing.Size(44, 13)
        Me.PubNrTextBox.TabIndex = 2
        Me.PubNrTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TtlTextBox
        '
        Me.TtlTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TtlTextBox.Location = New System.Drawing.Point(116, 1)
        Me.TtlTextBox.MaxLength = 7
        Me.TtlTextBox.Name = "TtlTextBox"
        Me.TtlTextBox.Size = New System.Drawing.Size(46, 13)
        Me.TtlTextBox.TabIndex = 3
        Me.TtlTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckTextBox
        '
        Me.CheckTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CheckTextBox.ContextMenuStrip = Me.CheckDigitMenuStrip
        Me.CheckTextBox.Location = New System.Drawing.Point(168, 1)
        Me.CheckTextBox.MaxLength = 1
        Me.CheckTextBox.Name = "CheckTextBox"
        Me.CheckTextBox.Size = New System.Drawing.Size(10, 13)
        Me.CheckTextBox.TabIndex = 4
        Me.CheckTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckDigitMenuStrip
        '
        Me.CheckDigitMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalcCheckDigitMenuItem})
        Me.CheckDigitMenuStrip.Name = "CheckDigitMenuStrip"
        Me.CheckDigitMenuStrip.Size = New System.Drawing.Size(185, 48)
        '
        'CalcCheckDigitMenuItem
        '
        Me.CalcCheckDigitMenuItem.Enabled = False
        Me.CalcCheckDigitMenuItem.Name = "CalcCheckDigitMenuItem"
        Me.CalcCheckDigitMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.CalcCheckDigitMenuItem.Text = "Prüfziffer berechnen"
        Me.CalcCheckDigitMenuItem.ToolTipText = "Berechnet die Prüfziffer aus der aktuellen Eingabe."
        '
        'ISBNBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.CheckTextBox)
        Me.Controls.Add(Me.TtlTextBox)
        Me.Controls.Add(Me.PubNrTextBox)
        Me.Controls.Add(Me.GrNrTextBox)
        Me.Controls.Add(Me.PreTextBox)
        Me.Name = "ISBNBox"
        Me.Size = New System.Drawing.Size(181, 16)
        Me.GruppenmenuStrip.ResumeLayout(False)
        Me.CheckDigitMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PreTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GrNrTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PubNrTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TtlTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CheckTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GruppenmenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GroupComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckDigitMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CalcCheckDigitMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
