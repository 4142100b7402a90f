''' <summary>
''' The rules and error paths of the main window that the jobs rest on.
''' </summary>
Public Class MainFormRuleTests
    Inherits MainFormTest

    <Fact>
    Public Sub IsbnBoxColoursFollowTheDigitCount()
        ' The box background follows the digit count: a full count is light green, too many digits
        ' indian red, and too few white.
        Type("16", "148410")
        Assert.Equal(Color.LightGreen, Form.myIsbnBox.BackColor)
        Form.myIsbnBox.TtlTextBox.Text = "1484100"
        Assert.Equal(Color.IndianRed, Form.myIsbnBox.BackColor)
        Assert.False(Form.myIsbnBox.IsValid)
        Form.myIsbnBox.TtlTextBox.Text = "1484"
        Assert.Equal(Color.White, Form.myIsbnBox.BackColor)
    End Sub

    <Fact>
    Public Sub QuickCheckNamesTheExpectedCheckDigit()
        Form.StripTextBox.Text = "978-3-16-148410-5"
        ' Enter in the strip's inner text box runs the quick check; 978-3-16-148410 expects 0, so
        ' the typed 5 fails.
        Dim said As String = Says(Sub() Raise(Form.StripTextBox.TextBox, "OnKeyDown", New KeyEventArgs(Keys.Return)))
        Assert.Contains("ISBN13 978-3-16-148410-5 ist ungültig (erwartete Prüfziffer: 0", said)
    End Sub

    <Fact>
    Public Sub WrongInputIsAnsweredWithAMessage()
        ' With every field empty, Add answers with a message box.
        Assert.StartsWith("ISBN unvollständig oder falsch:", Says(AddressOf Form.AddButton.PerformClick))

        Form.StripTextBox.Text = "12-34"
        Assert.Contains("'12-34' hat falsches Format", Says(AddressOf Form.StripCheckButton.PerformClick))
        Assert.StartsWith("Ungültige Eingabezeichenfolge:", Says(AddressOf Form.OvertakeToolStripButton.PerformClick))

        ' A group that is not in Groupnumbers.txt, under "Gruppennummern nur laut Liste".
        Form.myIsbnBox.GrNrTextBox.Text = "6"
        Type("16", "148410")
        Assert.Contains("nicht vergeben", Says(AddressOf Form.AddButton.PerformClick))

        ' No barcode for a wrong check digit.
        Form.myIsbnBox.GrNrTextBox.Text = "3"
        ' The EAN writer refuses a number with a wrong check digit, so a message appears and no
        ' image is set.
        Form.myIsbnBox.CheckTextBox.Text = "5"
        Assert.StartsWith("EAN Barcode kann nicht erzeugt werden", Says(AddressOf Form.EanStripButton.PerformClick))
        Assert.Null(Form.EanPictureBox.Image)
    End Sub

    <Fact>
    Public Sub IsbnBoxKeepsADefaultGroupSetBeforeItLoads()
        Using host As New Form
            ' DefaultGroupNumber is set before the box is added and shown, and loading must not
            ' overwrite it.
            Dim box As New ISBNBox With {.DefaultGroupNumber = "4"}
            host.Controls.Add(box)
            host.Show()
            Assert.Equal("978-4---", box.MomentaryISBN)
        End Using
    End Sub

End Class
