''' <summary>
''' A dialog whose OK button sets DialogResult to OK and closes it, with a matching Cancel routine.
''' DialogProgressBar lets callers read or replace the form's ProgressBar1 field so they can drive
''' progress.
''' </summary>
Public Class ProgressDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Public Property DialogProgressBar() As ProgressBar
        Get
            Return ProgressBar1
        End Get
        Set(ByVal Value As ProgressBar)
            ProgressBar1 = Value
        End Set
    End Property


End Class
