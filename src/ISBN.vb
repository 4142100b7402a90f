Imports System.Text.RegularExpressions
Imports System.Collections.ObjectModel
Imports System.Runtime.CompilerServices

Public Class ISBN


    Private gl_Prefix As String = ""
    Private gl_group As String = ""
    Private gl_publisher As String = ""
    Private gl_title As String = ""
    Private gl_checkdigit As String = ""

    Private gl_Type As ISBNType = ISBNType.ISBN13
    Private gl_GroupWhiteList As Collection(Of String) = New Collection(Of String)
    Public Strict As Boolean

    ''' <summary>
    ''' The lookahead fixes the total length at 17, i.e. 13 digits plus 4 hyphens. Group, publisher
    ''' and title together must therefore have 9 digits.
    ''' </summary>
    Private Const gl_RegEx13 As String = "^(?=.{17}$)([\d]{3})-([\d]{1,5})-([\d]{1,7})-([\d]{1,7})-([\d]{1})$"
    ''' <summary>
    ''' The total is 13 characters, 10 digits plus 3 hyphens, so again 9 digits for group, publisher
    ''' and title. Only the last position may be x or X.
    ''' </summary>
    Private Const gl_RegEx10 As String = "^(?=.{13}$)([\d]{1,5})-([\d]{1,7})-([\d]{1,7})-([\d]{1,1}|[xX]{1,1})$"

    Public ReadOnly Property RegExValidatorString As String
        Get
            Select Case Type
                Case ISBNType.ISBN10
                    Return gl_RegEx10
                Case ISBNType.ISBN13
                    Return gl_RegEx13
                Case Else
                    Return gl_RegEx13
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Gibt den RegEx-Validator-String zurück. (Regulärer Ausdruck zur Testung des Formats).
    ''' </summary>
    ''' <param name="NType">Der Typ der ISBN</param>
    ''' <returns>Validator-String</returns>
    Public Shared Function GetRegExValidatorString(ByVal NType As ISBNType) As String
        Select Case NType
            Case ISBNType.ISBN10
                Return gl_RegEx10
            Case ISBNType.ISBN13
                Return gl_RegEx13
            Case Else
                Return gl_RegEx13
        End Select
    End Function

    Public Property GroupnumberList As Collection(Of String)
        Get
            Return gl_GroupWhiteList
        End Get
        Set(ByVal value As Collection(Of String))
            gl_GroupWhiteList = value
        End Set
    End Property
    Public Property Type As ISBNType
        Get
            Return gl_Type
        End Get
        Set(ByVal value As ISBNType)
            gl_Type = value
        End Set
    End Property
    ''' <summary>
    ''' Gibt den Präfix der ISBN an. Dieser muss ausschließlich aus Ziffern bestehen und die Länge 3 besitzen. 
    ''' </summary>
    ''' <value>Der Wert des Präfix</value>
    ''' <returns>Präfix</returns>
    Public Property Prefix As String
        Get
            Return gl_Prefix
        End Get
        Set(ByVal value As String)
            If Not IsNumeric(value) Or Not value.Length = 3 Then Throw New Exception("Präfix muss ausschließlich aus Ziffern bestehen und die Länge 3 besitzen.")
            gl_Prefix = value
        End Set
    End Property

    ''' <summary>
    ''' Gibt die Gruppennummer der ISBN an. Diese muss ausschließlich aus Ziffern bestehen und darf die maximale Länge von 5 haben. Bei strenger Kontrolle muss ebenso sichergestellt sein, dass die Gruppennummer namentlich in der Liste enthalten ist.
    ''' </summary>
    Public Property GroupNumber As String
        Get
            Return gl_group
        End Get
        Set(ByVal value As String)
            If Not IsNumeric(value) Or value.Length > 5 Then Throw New Exception("Gruppennummer ungültig: Nummer muss ausschließlich aus Ziffern bestehen und darf maximal die Länge 5 haben.")
            ' Under Strict the value must appear in GroupnumberList as the same string, so "3" and
            ' "03" are different entries.
            If Strict And Not gl_GroupWhiteList.Contains(value) Then Throw New Exception("Gruppennummer ungültig: Nummer lt. 'International ISBN Agency' nicht vergeben!")
            gl_group = value
        End Set
    End Property
    ''' <summary>
    ''' Gibt die Verlagsnummer der ISBN an. Diese muss ausschließlich aus Ziffern bestehen und darf die maximale Länge von 7 haben.
    ''' </summary>
    ''' <remarks>Wird im Konstruktor oder beim Erstellen von Zufallsnummern angepasst, um einen Überlauf der Gruppennummern zu verhindern.</remarks>
    Public Property PublisherNumber As String
        Get
            Return gl_publisher
        End Get
        Set(ByVal value As String)
            If Not IsNumeric(value) Or value.Length > 7 Then Throw New Exception("Verlagsnummer muss ausschließlich aus Ziffern bestehen und darf maximal die Länge 7 haben.")
            gl_publisher = value
        End Set
    End Property
    ''' <summary>
    ''' Gibt die Titelnummer der ISBN an. Diese muss ausschließlich aus Ziffern bestehen und darf die maximale Länge von 7 haben.
    ''' </summary>
    ''' <remarks>Wird durch die Funktion 'ISBN.NextTitle' angepasst, um dynamisch oder unter Vorgabe einer Titelnummer einen Überlauf der Verlagsnummern zu verhindern.</remarks>
    Public Property TitleNumber As String
        Get
            Return gl_title
        End Get
        Set(ByVal value As String)
            If Not IsNumeric(value) Or value.Length > 7 Then Throw New Exception("Titelnummer muss ausschließlich aus Ziffern bestehen und darf maximal die Länge 7 haben.")
            gl_title = value
        End Set
    End Property
    ''' <summary>
    ''' Gibt die Prüfziffer der ISBN an. Bei ISBN-13 handelt es sich um eine Ziffer, bei ISBN-10 kann es eine Ziffer, nannt 'x', sein.
    ''' </summary>
    ''' <remarks>Die Prüfziffer muss separat berechnet werden.</remarks>
    Public Property CheckDigit As String
        Get
            Return gl_checkdigit
        End Get
        Set(ByVal value As String)
            ' The digit test applies only when Type is ISBN13, so Type must be assigned before
            ' CheckDigit, as both constructors do.
            If (Not IsNumeric(value) And Type = ISBNType.ISBN13) Or Not value.Length = 1 Then Throw New Exception(IIf(Type = ISBNType.ISBN13, "Prüfziffer muss eine Ziffer mit der Länge 1 sein.", "Prüfziffer muss eine Ziffer oder 'x' sein."))
            gl_checkdigit = value
        End Set
    End Property

    ''' <summary>
    ''' Ermittelt, wie viele Titel die Verlagsnummer lizensieren kann.
    ''' </summary>
    ''' <returns>BerechneteMenge</returns>
    Public ReadOnly Property TitleCount As Double
        Get
            ' Group, publisher and title together have 9 digits. Example: a group number of 1
            ' digit and a publisher number of 5 digits give 10 ^ 3 = 1000 titles.
            Return 10 ^ (9 - gl_group.Length - gl_publisher.Length)
        End Get
    End Property

    ''' <summary>
    ''' Prüft, ob die ISBN gültig ist. 
    ''' </summary>
    ''' <value>IstGültig</value>
    ''' <returns>True: Ist gültig, False: Nicht gültig</returns>
    ''' <remarks>Es wird auf Richtigkeit des Formats geprüft (die Validation von Pattern wird hier nicht berücksichtig)</remarks>
    Public ReadOnly Property IsValid As Boolean
        Get
            ' Without the check digit and hyphens, an ISBN-10 has 9 digits and an ISBN-13 has 12.
            ' A length that does not fit the Type gives False.
            If Me(False, False).Length = 9 Then
                If Type = ISBNType.ISBN10 Then
                    If CalcCheckDigit10(Me(False, False)) = CheckDigit.ToLower() Then Return True Else Return False
                Else
                    Return False
                End If
            ElseIf Me(False, False).Length = 12 Then
                If Type = ISBNType.ISBN13 Then
                    If CalcCheckDigit13(Me(False, False)) = CheckDigit Then Return True Else Return False
                Else
                    Return False
                End If
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Setzt die einzelnen Komponenten zu einer ISBN zusammen. Hat Parameter zum (nicht) Anhängen der Prüfziffer und der Bindestriche.
    ''' </summary>
    ''' <param name="IncludeCheckDigit">Soll die Prüfziffer angehängt werden?</param>
    ''' <param name="IncludeMinus">Sollen Bindestriche eingefügt werden?</param>
    ''' <returns>Zusammengesetzte ISBN</returns>
    ''' <remarks>Ruft einfach nacheinander die jeweiligen einzeln verfügbaren Komponenten ab.</remarks>
    Default Public ReadOnly Property Number(ByVal IncludeCheckDigit As Boolean, ByVal IncludeMinus As Boolean) As String
        Get
            ' The prefix and its hyphen appear only for ISBN13. With IncludeMinus set and
            ' IncludeCheckDigit not set, the result ends in a hyphen.
            Return "" & IIf(Me.Type = ISBNType.ISBN13, Me.Prefix, "") & IIf((IncludeMinus And Type = ISBNType.ISBN13), "-", "") & Me.GroupNumber _
                & IIf(IncludeMinus, "-", "") & Me.PublisherNumber & IIf(IncludeMinus, "-", "") & Me.TitleNumber _
                & IIf(IncludeMinus, "-", "") & IIf(IncludeCheckDigit, Me.CheckDigit, "")
        End Get
    End Property

    ''' <summary>
    ''' Berechnet die Prüfziffer einer 13-fach ISBN.
    ''' </summary>
    ''' <param name="ISBNumber">Die ISBN, deren Prüfziffer berechnet werden soll.</param>
    ''' <returns>Die berechnete Prüfziffer</returns>
    Public Shared Function CalcCheckDigit13(ByVal ISBNumber As String) As String
        ' A full 13-digit number first drops its check digit, so both 12 and 13 digits are
        ' accepted. The input must be digits only, because each character goes through CInt.
        If ISBNumber.Length = 13 Then ISBNumber = ISBNumber.Remove(12)
        Dim Wert As Integer
        Dim switch As Boolean = True
        For i As Integer = 1 To ISBNumber.Length
            ' Weights alternate 1, 3, 1, 3 from the first digit, since switch flips on every pass.
            ' Example 978030640615: the weighted sum is 93, so the check digit is (10 - 3) Mod 10 = 7.
            Wert += CInt(ISBNumber(i - 1).ToString()) * CInt(IIf(switch, 1, 3))
            switch = Not switch
        Next
        ' The outer Mod 10 turns a sum that is already a multiple of 10 into 0 instead of 10.
        Return ((10 - (Wert Mod 10)) Mod 10).ToString()
    End Function
    ''' <summary>
    ''' Berechnet die Prüfziffer einer 10-fachen ISBN.
    ''' </summary>
    ''' <param name="ISBNumber">Die ISBN, deren Prüfziffer berechnet werden soll.</param>
    ''' <returns>Die berechnete Prüfziffer</returns>
    Public Shared Function CalcCheckDigit10(ByVal ISBNumber As String) As String
        ' For 10 characters, the last one, which may be 'x', is removed before CInt sees it.
        If ISBNumber.Length = 10 Then ISBNumber = ISBNumber.Remove(9)
        Dim Summe As Integer
        Dim Multiplikator As Integer = 10

        For i As Integer = 0 To ISBNumber.Length - 1
            ' Weights run from 10 down to 2 across the nine digits. Example 030640615: the sum is
            ' 130, 130 Mod 11 = 9, and (11 - 9) Mod 11 = 2.
            Summe += CInt(ISBNumber(i).ToString()) * Multiplikator
            Multiplikator -= 1
        Next
        Dim CheckDigit As String = ((11 - (Summe Mod 11)) Mod 11).ToString
        ' A result of 10 cannot be written as one digit and becomes lowercase "x". IsValid lowers
        ' the stored digit before comparing, so "X" also passes.
        If CheckDigit = "10" Then Return "x"
        Return CheckDigit
    End Function
    ''' <summary>
    ''' Macht diese ISBN gültig, indem die Checkdigit neu ausgerechnet wird.
    ''' </summary>
    ''' <remarks>Korrigiert selbstständig veraltete Prüfziffern.</remarks>
    Public Sub MakeValid()
        Select Case Type
            Case ISBNType.ISBN13
                ' The check digit is computed from the other parts only, so whatever was stored
                ' before is overwritten.
                CheckDigit = CalcCheckDigit13(Me(False, False))
            Case ISBNType.ISBN10
                CheckDigit = CalcCheckDigit10(Me(False, False))
        End Select
    End Sub
    ''' <summary>
    ''' Macht die übergebene ISBN gültig, indem die Checkdigit neu ausgerechnet wird.
    ''' </summary>
    ''' <param name="ISBNtoCheck">Die der ISBN, die validiert werden soll.</param>
    ''' <remarks>Korrigiert selbstständig veraltete Prüfziffern.</remarks>
    Public Shared Function MakeValid(ISBNtoCheck As ISBN) As ISBN
        Select Case ISBNtoCheck.Type
            Case ISBNType.ISBN13
                ' Changes the passed object and returns the same instance.
                ISBNtoCheck.CheckDigit = CalcCheckDigit13(ISBNtoCheck(False, False))
                Return ISBNtoCheck
            Case ISBNType.ISBN10
                ISBNtoCheck.CheckDigit = CalcCheckDigit10(ISBNtoCheck(False, False))
                Return ISBNtoCheck
            Case Else
                Return ISBNtoCheck
        End Select
    End Function

    ''' <summary>
    ''' Ermittelt den Typ der ISBN (ISBN-10 oder ISBN-13) mittels Formatprüfung
    ''' </summary>
    ''' <param name="IsbnString">Die zu prüfende ISBN als String</param>
    ''' <returns>Der Typ der ISBN</returns>
    ''' <remarks>Wird der Typ der folgende Konstruktur *eventuell* nicht richtig ermittelt, so kann man das Ergebnis dieser Funktion als Parameter an diesen übergeben, solange die Übereinstimmung nicht mittels RegEx geprüft wurde</remarks>
    Public Shared Function DetermineType(ByVal IsbnString As String) As ISBNType
        ' ISBN10 is tested first and is also returned when neither pattern matches. The two
        ' patterns cannot both match, since they require 13 and 17 characters.
        If Regex.IsMatch(IsbnString, GetRegExValidatorString(ISBNType.ISBN10)) Then Return ISBNType.ISBN10
        If Regex.IsMatch(IsbnString, GetRegExValidatorString(ISBNType.ISBN13)) Then Return ISBNType.ISBN13
        Return ISBNType.ISBN10
    End Function
    ''' <summary>
    ''' Prüft, ob die vorliegende ISBN der allgemeinen Form einer (10- oder 13-stelligen) ISBN genügt.
    ''' </summary>
    ''' <param name="ISBNString">Die vorliegende ISBN</param>
    ''' <returns>True, wenn gültig</returns>
    ''' <remarks>Prüft nicht auf Richtigkeit der Prüfziffer! Nutze dafür ISBN.IsValid.</remarks>
    Public Shared Function CheckIfValid(ByVal ISBNString As String) As Boolean
        If Regex.IsMatch(ISBNString, GetRegExValidatorString(ISBNType.ISBN10)) Or Regex.IsMatch(ISBNString, GetRegExValidatorString(ISBNType.ISBN13)) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Erstellt aus einer gegebenen ISBN-Nummer eine gültige ISBN
    ''' </summary>
    ''' <param name="ISBN">Die gegebene ISBN (format- und inhaltlich richtig!)</param>
    ''' <returns>Eine gültige ISBN-Klasse</returns>
    Public Shared Function FromParse(ByVal ISBN As String, Optional ByVal IsbnType As ISBNType = ISBNType.ISBN13) As ISBN
        Dim toReturn As ISBN = New ISBN()

        If ISBN Is Nothing Then
            Throw New ArgumentNullException("ISBN", "ISBN darf nicht Nothing/NULL sein")
        End If
        toReturn.Type = IsbnType
        ISBN = ClearString(ISBN)
        If Regex.IsMatch(ISBN, GetRegExValidatorString(IsbnType), RegexOptions.Compiled) Then
            If IsbnType = ISBNType.ISBN13 Then
                toReturn.Prefix = ISBN.Substring(0, 3)
                ' Removes the three prefix digits and the hyphen after them.
                ISBN = ISBN.Remove(0, 4)
            End If
            ' The regex has guaranteed a hyphen after every part, so IndexOf never returns -1
            ' here. Each Remove uses the length of the part just stored, so these steps must stay
            ' in this order.
            toReturn.GroupNumber = ISBN.Substring(0, ISBN.IndexOf("-"))
            ISBN = ISBN.Remove(0, toReturn.GroupNumber.Length + 1)

            toReturn.PublisherNumber = ISBN.Substring(0, ISBN.IndexOf("-"))
            ISBN = ISBN.Remove(0, toReturn.PublisherNumber.Length + 1)

            toReturn.TitleNumber = ISBN.Substring(0, ISBN.IndexOf("-"))
            ISBN = ISBN.Remove(0, toReturn.TitleNumber.Length + 1)

            toReturn.CheckDigit = ISBN
        Else
            Throw New FormatException("ISBN hat das falsche Format: " & ISBN)
        End If
        Return toReturn
    End Function

    Public Shared Function ClearString(ByVal StringToClean As String) As String
        ' The first pass keeps only word characters and hyphens, removing spaces, dots and the
        ' like. The second pass removes every letter except x/X, so a leading "ISBN" label is
        ' dropped while an 'X' check digit survives.
        StringToClean = Regex.Replace(StringToClean, "[^\w\-]", "")
        StringToClean = Regex.Replace(StringToClean, "[a-wy-z]", "", RegexOptions.IgnoreCase Or RegexOptions.IgnorePatternWhitespace)
        Return StringToClean
    End Function

    ''' <summary>
    ''' Privater und leerer Konstruktor, der nur für interne Zwecke dient.
    ''' </summary>
    Private Sub New()

    End Sub
    ''' <summary>
    ''' Erstellt eine neue Instanz von ISBN aus einer formatierten ISBN im Stil 'ISBN-13'
    ''' </summary>
    ''' <param name="FormatedIsbn">Die formatierte ISBN</param>
    Public Sub New(ByVal FormatedIsbn As String, Optional ByVal IsbnType As ISBNType = ISBNType.ISBN10, Optional ByVal Strictness As Boolean = False)

        ' Strict must be set before GroupNumber is assigned, since the setter reads it at that
        ' moment.
        Strict = Strictness
        If Strict Then
            Try
                ' If loading the group table fails, the error is ignored and the list stays empty,
                ' so under Strict every group number is then rejected.
                Dim groupTable As DataTable = TxtParser.GetGroups()
                For Each groupRow As DataRow In groupTable.Rows
                    gl_GroupWhiteList.Add(groupRow.Item("Gruppennummer"))
                Next
            Catch
            End Try
        End If

        Dim p As ISBNType
        If IsbnType = ISBNType.ISBN10 Then
            ' Passing the default ISBN10 means the type is picked by length: 17 or more characters
            ' is read as ISBN13. The length is taken after ClearString removes spaces and letters,
            ' as FromParse does.
            If ClearString(FormatedIsbn).Length < 17 Then p = ISBNType.ISBN10 Else p = ISBNType.ISBN13
        Else
            p = IsbnType
        End If

        ' FromParse builds a non-strict object, so the group list check happens only when the
        ' parts are copied into this instance below.
        Dim kopieVon As ISBN = FromParse(FormatedIsbn, p)

        With Me

            If p = ISBNType.ISBN13 Then
                .Prefix = kopieVon.Prefix
            End If
            ' Type is copied before CheckDigit because a new instance starts as ISBN13; in the
            ' other order an 'x' check digit would be rejected.
            .Type = kopieVon.Type
            .GroupNumber = kopieVon.GroupNumber
            .PublisherNumber = kopieVon.PublisherNumber
            .TitleNumber = kopieVon.TitleNumber
            .CheckDigit = kopieVon.CheckDigit

        End With
        kopieVon = Nothing
    End Sub
    ''' <summary>
    ''' Erstellt eine neue Instanz von ISBN unter Angabe von Prefix, Gruppennummer, Verlagsnr., Titelnr. und Prüfziffer.
    ''' </summary>
    ''' <param name="Prefix">Angabe des Prefixes</param>
    ''' <param name="GroupNumber">Angabe der Gruppennummer</param>
    ''' <param name="PublisherNumber">Angabe der Verlagsnummer</param>
    ''' <param name="TitleNumber">Angabe der Titelnummer</param>
    ''' <param name="CheckDigit">Angabe der Prüfziffer</param>
    ''' <param name="Strictness">Set, wenn die ISBN-13 im 'strengen Stil', reserviert für Gruppennummer, eingehalten werden muss</param>
    Public Sub New(ByVal Prefix As String, ByVal GroupNumber As String, ByVal PublisherNumber As String, ByVal TitleNumber As String, ByVal CheckDigit As String, Optional ByVal IsbnType As ISBNType = ISBNType.ISBN13, Optional ByVal Strictness As Boolean = False)
        Strict = Strictness
        With Me
            If IsbnType = ISBNType.ISBN13 Then .Prefix = Prefix
            .Type = IsbnType
            .GroupNumber = GroupNumber
            .PublisherNumber = PublisherNumber
            .TitleNumber = TitleNumber
            .CheckDigit = CheckDigit
        End With
    End Sub

    ''' <summary>
    ''' Gibt als neue ISBN die nächste gültige ISBN-Nummer des gleichen Verlages zurück, die noch nicht lizensiert ist
    ''' </summary>
    ''' <param name="LastISBN">Die letzte lizensierte ISBN dieses Verlages</param>
    ''' <param name="LastTitleNumber">Die letzte lizensierte Titelnummer, wenn gewünscht um mit dieser einen kompletten Verlag falsch schreiben zu können :-) </param>
    ''' <returns>Eine neu erzeugte ISBN-Nummer</returns>
    ''' <remarks>Erhöht die Titelnummer um 1 und macht dies gültig</remarks>
    Public Shared Function NextTitle(ByVal LastISBN As ISBN, Optional ByVal LastTitleNumber As String = "-1") As ISBN

        ' "-1" marks that no title number was given. The passed instance itself is changed and
        ' returned.
        If Not LastTitleNumber = "-1" Then
            If LastISBN.TitleNumber.Length < LastTitleNumber.Length Then
                LastTitleNumber = LastTitleNumber.Remove(LastISBN.TitleNumber.Length)
            ElseIf LastISBN.TitleNumber.Length > LastTitleNumber.Length Then
                LastTitleNumber = GetNullsString(LastISBN.TitleNumber.Length - 1 - LastTitleNumber.Length) & LastTitleNumber
            End If
            LastISBN.TitleNumber = LastTitleNumber
        End If

        Dim titleNumberLength As Integer = LastISBN.TitleNumber.Length
        Dim NextTitleNumber As Integer
        ' Title numbers have at most 7 digits, so they fit in an Integer.
        NextTitleNumber = CInt(LastISBN.TitleNumber)
        NextTitleNumber += 1
        Dim NextTitleNumberAsString As String = NextTitleNumber
        If NextTitleNumberAsString.Length < titleNumberLength Then
            ' CInt dropped the leading zeros, so they are put back to keep the old title length.
            ' Example: "0099" becomes 100, padded with GetNullsString(4 - 1 - 3) = "0" to "0100".
            LastISBN.TitleNumber = GetNullsString(titleNumberLength - 1 - NextTitleNumberAsString.Length) & NextTitleNumberAsString
            LastISBN = MakeValid(LastISBN)
            Return LastISBN
        ElseIf NextTitleNumberAsString.Length > titleNumberLength Then
            Throw New Exception("Vorrat an Titelnummern erschöpft!")
        Else
            LastISBN.TitleNumber = NextTitleNumberAsString
            LastISBN = MakeValid(LastISBN)
            Return LastISBN
        End If

    End Function
    ''' <summary>
    ''' Erstellt einen String, der anhand der Anzahl an Nullen gefüllt ist
    ''' </summary>
    ''' <param name="amount">Die Anzahl Nullen notwendig</param>
    ''' <returns>Einen String mit amount vielen Nullen</returns>
    Private Shared Function GetNullsString(ByVal amount As Integer) As String
        Dim strToReturn As String = ""
        ' The loop runs from 0 to amount inclusive, so it yields amount + 1 zeros. Callers pass
        ' the wanted count minus one, e.g. GetNullsString(2) gives "000".
        For i As Integer = 0 To amount
            strToReturn += "0"
        Next
        Return strToReturn
    End Function

    ''' <summary>
    ''' Konvertiert eine ISBN-10 zu einer 978er-ISBN-13
    ''' </summary>
    ''' <param name="IsbnToConvert">Die ISBN-10 in einer ISBN-Klasse</param>
    ''' <returns>Die konvertierte ISBN-13, ist sie keine ISBN-13 gibt es eine teilweise korrekte ISBN-13 wieder, die ohne sie verändert zu haben nutzbar ist, ist sie schon ISBN-13 gibt Nothing zurück</returns>
    Public Shared Function Convert(ByVal IsbnToConvert As ISBN) As ISBN
        If IsbnToConvert.Type = ISBNType.ISBN10 Then
            ' The check digit "0" is a placeholder; MakeValid recomputes it for the 978 prefix.
            Dim converted As New ISBN("978", IsbnToConvert.GroupNumber, IsbnToConvert.PublisherNumber, IsbnToConvert.TitleNumber, "0")
            converted.MakeValid()
            Return converted
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Erstellt eine gültige und zufällige ISBN-13-Nummer
    ''' </summary>
    ''' <param name="FixedPrefix">Nicht zwingend notwendig: ein festgesetzter Prefix</param>
    ''' <param name="FixedGroupnumber">Nicht zwingend notwendig: eine festgesetzte Gruppennummer als String</param>
    ''' <param name="FixedPublisherNumber">Nicht zwingend notwendig: eine festgesetzte Verlagsnummer als String</param>
    ''' <returns>Eine ISBN-13 Klasse, die standardkonform andere Klassenwerte als Zufallswerte hat</returns>
    Public Shared Function CreateRandomNumber(Optional ByVal FixedPrefix As String = Nothing, Optional ByVal FixedGroupnumber As String = Nothing, Optional ByVal FixedPublisherNumber As String = Nothing) As ISBN
        Dim instance As New Random()
        If FixedPrefix Is Nothing Then
            ' Random.Next excludes its upper bound, so the prefix is 0 to 998. It is padded to
            ' three digits, e.g. 7 becomes "007".
            FixedPrefix = instance.Next(0, 999)
            If FixedPrefix.Length < 3 Then FixedPrefix = GetNullsString(3 - FixedPrefix.Length - 1) & FixedPrefix
        End If
        If FixedGroupnumber Is Nothing Then
            Dim groupRow As Integer = instance.Next(0, TxtParser.GetGroups().Rows.Count)
            FixedGroupnumber = TxtParser.GetGroups().Rows(groupRow).Item("Gruppennummer")
        End If
        If FixedPublisherNumber Is Nothing Then
            ' The nested bounds keep the publisher number below 89 * 9998 = 889822, so it has at
            ' most 6 digits.
            FixedPublisherNumber = instance.Next(1, instance.Next(1, instance.Next(1, 10) * 10) * instance.Next(1, 9999))
        End If
        Dim lastPartRandNum As String = instance.Next(0, 9999999)
        Dim partsLength As Integer = FixedPrefix.Length + FixedGroupnumber.Length + FixedPublisherNumber.Length
        ' 13 digits minus the check digit minus the fixed parts is what is left for the title.
        Dim remainingDigits As Integer = 13 - 1 - partsLength
        If remainingDigits < 1 Then
            ' The publisher number is shortened by just enough that exactly one title digit
            ' remains. Example: prefix 3, group 5 and publisher 6 digits leave -2, so 3 digits are
            ' cut and 1 remains.
            FixedPublisherNumber = FixedPublisherNumber.Substring(0, FixedPublisherNumber.Length - Math.Abs(remainingDigits) - 1)
            partsLength = FixedPrefix.Length + FixedGroupnumber.Length + FixedPublisherNumber.Length
            remainingDigits = 13 - 1 - partsLength
        End If
        If lastPartRandNum.Length < remainingDigits Then
            lastPartRandNum = GetNullsString(remainingDigits - lastPartRandNum.Length - 1) & lastPartRandNum
        End If
        ' Padding then cutting gives exactly remainingDigits characters. For 5 digits, "42"
        ' becomes "00042" and "1234567" becomes "12345".
        lastPartRandNum = lastPartRandNum.Substring(0, remainingDigits)
        ' "0" is a placeholder that MakeValid replaces with the computed check digit.
        Dim toReturn As ISBN = New ISBN(FixedPrefix, FixedGroupnumber, FixedPublisherNumber, lastPartRandNum, "0")
        toReturn.MakeValid()
        If lastPartRandNum.Length > 7 Then
            MsgBox("Titel zu lang: " & lastPartRandNum, MsgBoxStyle.Critical, "Interner Fehler:")
        End If
        Return toReturn
    End Function
End Class
