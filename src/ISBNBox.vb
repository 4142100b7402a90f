''' <summary>
''' Das UserControl: ISBNBox
''' </summary>
Public Class ISBNBox

#Region "Ereignisse"

    ''' <summary>Wird ausgelöst, wenn genügend Zeichen angegeben wurden.</summary>
    Public Event OnEnoughDigits()
    ''' <summary>
    ''' Wird ausgelöst, wenn der Typ der ISBN-Nummer geändert wurde.
    ''' </summary>
    Public Event OnTypeChanged(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Wird ausgelöst, wenn die Eingabe mit der Enter-Taste abgeschlossen wurde.
    ''' </summary>
    Public Event OnEnterPressed(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Wird ausgelöst, wenn eine Nummer eingegeben wurde die Valide iste.
    ''' </summary>
    Public Event OnValidNumberEntered(ByVal sender As Object, ByVal e As EventArgs)

#End Region

#Region "Global Variables"
    Private gl_AutoCheck As Boolean = True
    Private gl_StrictGroups As Boolean = True
    Private gl_IsValidated As Boolean
    Private gl_ShowToolTips As Boolean = True
    Private gl_AutoCalc As Boolean = True
    Private gl_Type As ISBNType = ISBNType.ISBN13
    Private gl_DefaultPrefix As String = ""
    Private gl_DefaultGroupnumber As String = ""
    Private gl_DefaultPublisher As String = ""

    Private myTooltip As New ToolTip
    ''' <summary>
    ''' Holds the prefix while the type is ISBN10.
    ''' </summary>
    Private keptPrefix As String
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' ISBN-Nummer aus aktuellem Input generieren.
    ''' </summary>
    ReadOnly Property MomentaryISBN() As String
        Get
            ' ISBN10 drops the prefix and its hyphen. For example, fields 978/3/16/148410/0
            ' give "978-3-16-148410-0" for ISBN13 and "3-16-148410-0" for ISBN10.
            Return CStr(IIf(Type = ISBNType.ISBN13, PreTextBox.Text, "")) & _
                   CStr(IIf(Type = ISBNType.ISBN13, "-", "")) & _
                   GrNrTextBox.Text & "-" & PubNrTextBox.Text & "-" & _
                   TtlTextBox.Text & "-" & CheckTextBox.Text

        End Get
    End Property

    ''' <summary>
    ''' Der eingestellte Typ der ISBN-Nummer.
    ''' </summary>
    Public Property Type() As ISBNType
        Get
            Return gl_Type
        End Get
        Set(ByVal value As ISBNType)
            gl_Type = value
            ' Before the control is created, no event is raised; ISBNBox_Load raises it for
            ' ISBN10, so MeTypeChanged removes PreTextBox then.
            If Me.Created Then
                RaiseEvent OnTypeChanged(Me, New EventArgs)
            End If

        End Set
    End Property

    ''' <summary>
    ''' Die Anzahl Zeichen, die momentan in der Eingabe (ohne Bindestriche) vorhanden ist.
    ''' </summary>
    Public ReadOnly Property DigitCount() As Integer
        Get
            ' PreTextBox is counted even for ISBN10. This relies on MeTypeChanged emptying it
            ' when switching to ISBN10, or when the box loads as ISBN10.
            Return PreTextBox.Text.Length + GrNrTextBox.Text.Length + _
                   PubNrTextBox.Text.Length + TtlTextBox.Text.Length + _
                   CheckTextBox.Text.Length
        End Get
    End Property

    ''' <summary>
    ''' Das zu verwendende Präfix.
    ''' </summary>
    Public Property DefaultPrefix() As String
        Get
            Return gl_DefaultPrefix
        End Get
        Set(ByVal value As String)
            ' A non-empty default locks the box and blends it into the background. An empty
            ' one re-enables it but keeps the colour.
            If value = "" Then
                PreTextBox.Enabled = True
            Else
                PreTextBox.Enabled = False
                PreTextBox.BackColor = Me.BackColor
            End If
            gl_DefaultPrefix = value
            ' Under ISBN10 the prefix is kept in keptPrefix, as MeTypeChanged keeps it.
            If Type = ISBNType.ISBN10 Then keptPrefix = value Else PreTextBox.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Die Gruppennumer.
    ''' </summary>
    Public Property DefaultGroupNumber() As String
        Get
            Return gl_DefaultGroupnumber
        End Get
        Set(ByVal value As String)
            If value = "" Then
                GrNrTextBox.Enabled = True
            Else
                GrNrTextBox.Enabled = False
                GrNrTextBox.BackColor = Me.BackColor
            End If
            gl_DefaultGroupnumber = value
            GrNrTextBox.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Die Verlagsnummer.
    ''' </summary>
    Public Property DefaultPublisherNumber() As String
        Get
            Return gl_DefaultPublisher
        End Get
        Set(ByVal value As String)
            If value = "" Then
                PubNrTextBox.Enabled = True
            Else
                PubNrTextBox.Enabled = False
                PubNrTextBox.BackColor = Me.BackColor
            End If
            gl_DefaultPublisher = value
            PubNrTextBox.Text = value
        End Set
    End Property

    ReadOnly Property GroupnumbersMenu() As ContextMenuStrip
        Get
            Return GruppenmenuStrip
        End Get
    End Property

    ''' <summary>
    ''' Legt mit einer erzeugten ISBN alle Felder fest.
    ''' </summary>
    WriteOnly Property SetISBN() As ISBN
        Set(ByVal value As ISBN)

            With value
                ' The old title goes first and the new one last: without a title no number is
                ' checked, so only the complete new number is, never a mix of old and new
                ' parts. Type must be set next. Switching to ISBN13 writes keptPrefix into
                ' PreTextBox, and the prefix line below overwrites it.
                TtlTextBox.Text = ""
                Type = .Type
                PreTextBox.Text = .Prefix
                CheckTextBox.Text = .CheckDigit
                GrNrTextBox.Text = .GroupNumber
                PubNrTextBox.Text = .PublisherNumber
                TtlTextBox.Text = .TitleNumber
            End With
        End Set
    End Property

    ''' <summary>
    ''' Auto calc the check digit when possible.
    ''' </summary>
    Public Property AutoCalcCheckDigit() As Boolean
        Get
            Return gl_AutoCalc
        End Get
        Set(ByVal Value As Boolean)
            gl_AutoCalc = Value
        End Set
    End Property

    ''' <summary>
    ''' Auto check the ISBN and it's check-digit.
    ''' </summary>
    Public Property AutoCheck() As Boolean
        Get
            Return gl_AutoCheck
        End Get
        Set(ByVal Value As Boolean)
            gl_AutoCheck = Value
        End Set
    End Property

    ''' <summary>
    ''' Improve typing of the Groupnumber.
    ''' </summary>
    Public Property StrictGroups() As Boolean
        Get
            Return gl_StrictGroups
        End Get
        Set(ByVal Value As Boolean)
            ' Turning StrictGroups off leaves the current tooltip unchanged.
            If Value = True Then
                myTooltip.SetToolTip(Me.GrNrTextBox, "Gruppennummer")
            End If
            gl_StrictGroups = Value
        End Set
    End Property

    ''' <summary>
    ''' Is the number already valid and checked against the CHECK Digit ?
    ''' </summary>
    Public Property IsValid() As Boolean
        Get
            ' Set by ToggleCheckDigitBox and by Alert on too many or too few digits.
            Return gl_IsValidated
        End Get
        Set(ByVal value As Boolean)
            gl_IsValidated = value
        End Set
    End Property

#Region "Code"

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim tb As TextBox
        Dim hyphenFont As New Font("Arial", 12.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        ' Every direct child must be a TextBox, or this loop throws an InvalidCastException.
        ' The same holds for the other loops over Controls.
        For Each tb In Me.Controls
            If tb.Name <> "CheckTextBox" Then
                ' Draws a hyphen just right of each box except the check digit box. A removed
                ' PreTextBox gets none.
                g.DrawString("-", hyphenFont, Brushes.Black, tb.Location.X + tb.Width - 1, tb.Location.Y)
            End If
        Next
        hyphenFont.Dispose()
    End Sub

    Private Sub ISBNBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim txtBox As TextBox 'alle TxtBx
        For Each txtBox In Controls
            AddHandler txtBox.KeyDown, AddressOf All_KeyDown
            AddHandler txtBox.TextChanged, AddressOf All_TextChanged
            AddHandler txtBox.Enter, AddressOf All_onEnter
        Next
        ' The row of the default group number is chosen, else the fourth row.
        Dim groupRow As Integer = 3
        For Each r As DataRow In TxtParser.GetGroups().Rows()
            If r("Gruppennummer").ToString = DefaultGroupNumber Then groupRow = GroupComboBox.Items.Count
            GroupComboBox.Items.Add(r("Land"))
        Next
        ' Needs at least four group rows. Setting the index fires GrpComboBox_OnIndexChange,
        ' which overwrites GrNrTextBox.Text.
        GroupComboBox.SelectedIndex = groupRow
        ' Must run after SelectedIndex is set, because the group tooltip reads that index.
        AddTooltips()
        If Type = ISBNType.ISBN10 Then RaiseEvent OnTypeChanged(Me, New EventArgs)
        If DefaultPublisherNumber() <> "" Then
            Me.TtlTextBox.Focus()
        Else
            Me.PubNrTextBox.Focus()

        End If
    End Sub

    Private Sub All_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        'unterdrückt andere eingabe
        If e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9 Then
            If e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9 Then
                If Not e.KeyCode = Keys.Back Then
                    e.SuppressKeyPress = True
                End If
            End If
        End If

        ' With StrictGroups, the group box takes no typing at all, not even Back. The group
        ' comes from the context menu.
        If CType(sender, Control).Name = "GrNrTextBox" And StrictGroups Then
            e.SuppressKeyPress = True
        End If

        ' This runs after the blocks above, so X can re-enable itself only in the ISBN10 check
        ' box.
        If e.KeyCode = Keys.X And Me.Type = ISBNType.ISBN10 And CType(sender, Control).Name = "CheckTextBox" Then
            e.SuppressKeyPress = False
        End If

        Dim myTextbox As TextBox
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.OemMinus Or e.KeyCode = Keys.Subtract Then
            ' Minus is already suppressed above, so no hyphen is typed. Focus moves to the box
            ' with the next TabIndex. The check box (TabIndex 4) has no successor.
            If e.KeyCode = Keys.OemMinus Or e.KeyCode = Keys.Subtract Then
                Dim myTabIndex As Integer = CType(sender, TextBox).TabIndex
                For Each myTextbox In Controls
                    If myTextbox.TabIndex = myTabIndex + 1 Then
                        Me.ActiveControl = Me.Controls.Item(myTextbox.Name)
                    End If
                Next
            Else
                ' Re-allows the arrow keys, even in a strict group box.
                e.SuppressKeyPress = False
            End If
        End If

        If e.KeyCode = Keys.Return Then
            RaiseEvent OnEnterPressed(Me, New EventArgs)
        End If


    End Sub

    Private Sub All_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        'kontrolliert aktuelle anzahl zeichen und beachtet die übrigen der Nr.

        If DigitCount > CInt(IIf(Type = ISBNType.ISBN13, 13, 10)) Then
            Alert(InputStates.TooMuch)
            CalcCheckDigitMenuItem.Enabled = False
        ElseIf DigitCount < CInt(IIf(Type = ISBNType.ISBN13, 13, 10)) Then
            Alert(InputStates.TooLess)
            CalcCheckDigitMenuItem.Enabled = False
            ' 12 or 9 digits means everything but the check digit. Example: 978+3+16+148410 is
            ' 12.
            If DigitCount = CInt(IIf(Type = ISBNType.ISBN13, 12, 9)) And gl_AutoCalc And (PubNrTextBox.Text <> "" And TtlTextBox.Text <> "") Then
                ' A leftover check digit is cleared rather than recalculated. The clear
                ' re-enters this handler with one digit fewer, so no OnEnoughDigits is raised.
                If CheckTextBox.Text <> "" Then CheckTextBox.Text = "" : Exit Sub
                RaiseEvent OnEnoughDigits()
            End If
        Else
            If DigitCount = CInt(IIf(Type = ISBNType.ISBN13, 13, 10)) And (PubNrTextBox.Text <> "" And TtlTextBox.Text <> "" And CheckTextBox.Text <> "") Then
                Alert(InputStates.Equals)
                CalcCheckDigitMenuItem.Enabled = True
                ' Alert colours every box first, so ToggleCheckDigitBox's colour for the check
                ' box wins.
                RaiseEvent OnEnoughDigits()
            End If
        End If

    End Sub

    Private Sub All_onEnter(ByVal sender As Object, ByVal e As EventArgs)
        ' Entering a box selects its text, so typing replaces it.
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub Alert(ByVal state As InputStates)
        If state = InputStates.TooMuch Then
            Me.BackColor = Color.IndianRed
            Dim temp As TextBox
            For Each temp In Controls
                temp.BackColor = Color.IndianRed
            Next
            ' TooMuch and TooLess reset IsValid. Equals leaves validation to OnEnoughDigits.
            IsValid = False
            myTooltip.SetToolTip(CheckTextBox, "Prüfziffer: ungeprüft")
        ElseIf state = InputStates.Equals Then
            Me.BackColor = Color.LightGreen
            Dim temp As TextBox
            For Each temp In Controls
                temp.BackColor = Color.LightGreen
            Next
        ElseIf state = InputStates.TooLess Then
            Me.BackColor = Color.White
            Dim temp As TextBox
            For Each temp In Controls
                temp.BackColor = Color.White
            Next
            IsValid = False
            myTooltip.SetToolTip(CheckTextBox, "Prüfziffer: ungeprüft")

        End If


    End Sub

    Private Sub GrpComboBox_OnIndexChange(ByVal sender As Object, ByVal e As EventArgs) Handles GroupComboBox.SelectedIndexChanged
        ' The combo items were added in GetGroups row order, so the same index selects the
        ' matching row.
        Me.GrNrTextBox.Text = TxtParser.GetGroups().Rows(GroupComboBox.SelectedIndex()).Item("Gruppennummer").ToString
        RefreshGroupToolTip()
        ' Closes the group menu once a group is chosen.
        GruppenmenuStrip.Close()
    End Sub

    Private Sub MeTypeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.OnTypeChanged
        If Type = ISBNType.ISBN10 Then
            ' The prefix is kept in keptPrefix so it can be restored when switching back to ISBN13.
            ' Emptying it keeps it out of DigitCount.
            keptPrefix = PreTextBox.Text
            PreTextBox.Text = ""
            Me.Controls.Remove(Me.PreTextBox)
        Else
            PreTextBox.Text = keptPrefix
            Me.Controls.Add(Me.PreTextBox)
        End If
        ' Recolours the boxes for the new required length.
        All_TextChanged(Me, New EventArgs)
        ' Repaints the hyphens after a box was added or removed.
        Me.Refresh()
    End Sub

    Private Sub AddTooltips()
        myTooltip.SetToolTip(PreTextBox, "Präfix (bei Verlagserzeugnissen 978 bzw. 979)")
        myTooltip.SetToolTip(GrNrTextBox, "Gruppennummer: " & TxtParser.GetGroups().Rows(GroupComboBox.SelectedIndex).Item("Land").ToString())
        myTooltip.SetToolTip(PubNrTextBox, "Verlagsnummer")
        myTooltip.SetToolTip(TtlTextBox, "Titelnummer")
        ' The "unchecked" tooltip is set only while the number is not valid.
        If IsValid = False Then
            myTooltip.SetToolTip(CheckTextBox, "Prüfziffer: ungeprüft")
        End If

    End Sub
    Private Sub RefreshGroupToolTip()
        myTooltip.SetToolTip(Me.GrNrTextBox, "Gruppennummer: " & TxtParser.GetGroups().Rows(GroupComboBox.SelectedIndex).Item("Land").ToString())
    End Sub

    Private Sub ISBNBox_OnEnoughDigits() Handles Me.OnEnoughDigits
        If DigitCount = CInt(IIf(Type = ISBNType.ISBN13, 12, 9)) Then
            Select Case Me.Type()
                Case ISBNType.ISBN13
                    ' Setting the check digit re-enters All_TextChanged, which at full length
                    ' raises OnEnoughDigits again and validates there, so this call ends here.
                    Me.CheckTextBox.Text = ISBN.CalcCheckDigit13(MomentaryISBN.Replace("-", ""))
                Case ISBNType.ISBN10
                    Me.CheckTextBox.Text = ISBN.CalcCheckDigit10(MomentaryISBN.Replace("-", ""))
                Case Else

            End Select
            Exit Sub
        End If

        If AutoCheck Then
            Try
                ' The ISBN constructor may throw on malformed input. The message box reports it
                ' instead of letting it propagate.
                Dim myISBN As New ISBN(Me.MomentaryISBN, Me.Type, False)
                ToggleCheckDigitBox(myISBN.IsValid)
            Catch ex As Exception
                MsgBox(ex.Message + ": " + MomentaryISBN & " : ", , "Fehler bei der Verarbeitung der Nummer:")
            End Try
        End If
    End Sub

    Private Sub ToggleCheckDigitBox(ByVal Valid As Boolean)
        If Valid = False Then
            CheckTextBox.BackColor = Color.Red
            myTooltip.SetToolTip(CheckTextBox, "Prüfziffer: geprüft, aber ungültig.")
            IsValid = False
        Else
            CheckTextBox.BackColor = Color.LightGreen
            myTooltip.SetToolTip(CheckTextBox, "Prüfziffer: geprüft und gültig.")
            IsValid = True
            RaiseEvent OnValidNumberEntered(Me, New EventArgs)
        End If


    End Sub

    Private Sub CalcCheckDigitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcCheckDigitMenuItem.Click
        Try
            Dim myISBN As New ISBN(MomentaryISBN, Type, False)
            myISBN.MakeValid()
            CheckTextBox.Text = myISBN.CheckDigit
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Setzt alle Eingabefelder wieder auf Standard zurück.
    ''' </summary>
    Public Sub Clear()
        If Type = ISBNType.ISBN10 Then keptPrefix = DefaultPrefix Else PreTextBox.Text = DefaultPrefix
        GrNrTextBox.Text = DefaultGroupNumber
        PubNrTextBox.Text = DefaultPublisherNumber
        TtlTextBox.Text = ""
        CheckTextBox.Text = ""
        ' Focus goes to the first free field among publisher, group and prefix. The group only
        ' counts when StrictGroups is off.
        If DefaultPublisherNumber() = "" Then
            PubNrTextBox.Focus()
        ElseIf DefaultGroupNumber() = "" And Not StrictGroups() Then
            GrNrTextBox.Focus()
        ElseIf DefaultPrefix() = "" Then
            PreTextBox.Focus()
        End If
    End Sub

#End Region


End Class
