''' <summary>
''' Modal info dialog: on load it puts the application's title into the caption and a two-line label
''' holding title and version, and OK closes it with DialogResult.OK.
''' </summary>
Public Class IsbnAboutBox

    Private Sub IsbnAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Info " & My.Application.Info.Title
        InfoLabel.Text = My.Application.Info.Title & Chr(13) & Chr(10) & "Version " & My.Application.Info.Version.ToString
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
