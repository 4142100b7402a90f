' Loads Groupnumbers.txt from the startup folder as Unicode into a DataTable, with one
' Gruppennummer/Land row per line, split at the first hyphen. GroupTable re-reads the file on
' every access.
Imports System.Text
Imports System.Windows.Forms
Imports System.IO
Imports System.Data

Public Class TxtParser

    Public ReadOnly Property GroupTable() As DataTable
        Get
            Return GetGroups()
        End Get
    End Property

    Public Shared Function GetGroups() As DataTable

        Dim GroupTable As DataTable = New DataTable("Gruppennummern")
        Dim NewRow As DataRow

        'Create Columns
        GroupTable.Columns.Add("Gruppennummer")
        GroupTable.Columns.Add("Land")

        Using Reader As TextReader = New StreamReader(Application.StartupPath & "\Groupnumbers.txt", _
                                                      System.Text.Encoding.Unicode)

            Dim line As String


            Do
                line = Reader.ReadLine

                ' VB treats Nothing as an empty string here, so a blank line also ends the loop
                ' and later lines go unread.
                If Not line = Nothing Then
                    NewRow = GroupTable.NewRow
                    NewRow("Gruppennummer") = ParseNumber(line)
                    NewRow("Land") = ParseCountry(line)
                    GroupTable.Rows.Add(NewRow)
                End If

            Loop Until line = Nothing

            Reader.Close()

        End Using

        Return GroupTable

    End Function

    Private Shared Function ParseNumber(ByVal Line As String) As String
        ' With the hyphen at index 10 this is Substring(6, 3), which gives characters 6 to 8. A
        ' hyphen before index 7, or no hyphen, throws.
        Return Line.Substring(6, Line.IndexOf("-") - 1 - 6)
    End Function

    Private Shared Function ParseCountry(ByVal Line As String) As String
        ' With no hyphen, IndexOf returns -1, so the whole line is returned.
        Return Line.Substring(Line.IndexOf("-") + 1, Line.Length - (Line.IndexOf("-") + 1))
    End Function

End Class
