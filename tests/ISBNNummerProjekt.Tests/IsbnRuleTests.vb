''' <summary>
''' The rules of the ISBN class that the jobs rest on.
''' </summary>
Public Class IsbnRuleTests

    ''' <summary>
    ''' These tests do not inherit MainFormTest, so Groupnumbers.txt is placed beside the test host
    ''' here before any ISBN is built.
    ''' </summary>
    Public Sub New()
        MainFormTest.PlaceGroupList()
    End Sub

    <Fact>
    Public Sub CheckDigitsOfBothTypes()
        ' The ISBN-10 rule on 030640615 uses weights 10 down to 2: the sum is 130, 130 mod 11 is
        ' 9, and 11 - 9 gives 2.
        Assert.Equal("2", ISBN.CalcCheckDigit10("030640615"))
        ' A full ten-character number is accepted. Its first nine digits sum to 177, 177 mod 11 is
        ' 1, and 11 - 1 gives 10, which comes back as lower-case x.
        Assert.Equal("x", ISBN.CalcCheckDigit10("316148410X"))
        Assert.Equal("7", ISBN.CalcCheckDigit13("978030640615"))
        ' The given last digit 5 plays no part: the first twelve digits, weighted 1 and 3, sum to
        ' 100, so the digit is 0.
        Assert.Equal("0", ISBN.CalcCheckDigit13("9783161484105"))
    End Sub

    <Fact>
    Public Sub FormatsTellTheType()
        Assert.Equal(ISBNType.ISBN10, ISBN.DetermineType("3-16-148410-X"))
        Assert.Equal(ISBNType.ISBN13, ISBN.DetermineType("978-3-16-148410-0"))
        Assert.True(ISBN.CheckIfValid("978-3-16-148410-0"))
        Assert.False(ISBN.CheckIfValid("978-3-16-1484100-0"))
        ' Without hyphens the number is refused, even though its digits are right.
        Assert.False(ISBN.CheckIfValid("9783161484100"))
        Assert.False(ISBN.CheckIfValid("3-16-14841X-0"))
        Assert.Equal("3-16-148410-X", ISBN.ClearString("ISBN: 3-16-148410-X."))
    End Sub

    <Fact>
    Public Sub FromParseSplitsThePartsAndRefusesAWrongFormat()
        Dim parsed As ISBN = ISBN.FromParse("978-950-16-1484-8")
        Assert.Equal({"978", "950", "16", "1484", "8"}, {parsed.Prefix, parsed.GroupNumber, parsed.PublisherNumber, parsed.TitleNumber, parsed.CheckDigit})
        Assert.Throws(Of FormatException)(Function() ISBN.FromParse("3-16-148410-X", ISBNType.ISBN13))
    End Sub

    <Fact>
    Public Sub NextTitleKeepsLeadingZerosAndStopsAfterTheLast()
        ' The title keeps six digits with leading zeros, and the check digit is computed anew for
        ' 000100.
        Assert.Equal("978-3-16-000100-1", ISBN.NextTitle(New ISBN("978-3-16-000099-8", ISBNType.ISBN13))(True, True))
        Dim ex As Exception = Assert.Throws(Of Exception)(Function() ISBN.NextTitle(New ISBN("978-3-16-999999-6", ISBNType.ISBN13)))
        Assert.Contains("erschöpft", ex.Message)
    End Sub

    <Fact>
    Public Sub RandomNumbersAreValid()
        For i As Integer = 1 To 200
            Dim random As ISBN = ISBN.CreateRandomNumber()
            Assert.True(random.IsValid AndAlso ISBN.CheckIfValid(random(True, True)), random(True, True))
        Next
    End Sub

    <Fact>
    Public Sub StrictGroupsFollowTheGroupList()
        Assert.True(New ISBN("978-950-16-1484-8", ISBNType.ISBN13, True).IsValid)
        Dim ex As Exception = Assert.Throws(Of Exception)(Function() New ISBN("978-6-16-148410-1", ISBNType.ISBN13, True))
        Assert.Contains("nicht vergeben", ex.Message)
        Assert.True(New ISBN("978-6-16-148410-1", ISBNType.ISBN13).IsValid)
    End Sub

End Class
