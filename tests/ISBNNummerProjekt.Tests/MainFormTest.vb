Imports System.Linq

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the main window as My.Application does, on stored default settings, and closes it after
''' the test.
''' </summary>
Public MustInherit Class MainFormTest
    Implements IDisposable

    Protected ReadOnly Form As Form1

    Protected Sub New()
        PlaceGroupList()
        ' Mono's Reset stores the defaults only of values already loaded, so they are loaded first.
        Dim loaded As String = ISBN_Nummer_Projekt.My.Settings.StandardPfad
        ISBN_Nummer_Projekt.My.Settings.Reset()
        Form = ISBN_Nummer_Projekt.My.MyProject.Forms.Form1
        Form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' TxtParser reads Groupnumbers.txt beside the running exe, which here is the test host.
    ''' </summary>
    Friend Shared Sub PlaceGroupList()
        Dim groups As String = IO.Path.Combine(Application.StartupPath, "Groupnumbers.txt")
        If Not IO.File.Exists(groups) Then IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Groupnumbers.txt"), groups)
    End Sub

    ''' <summary>
    ''' Runs the action; the first modal window it opens is handed to answer, which closes it.
    ''' Returns the caption and text that window showed, or Nothing when none opened.
    ''' </summary>
    Protected Shared Function OnDialog(ByVal action As Action, ByVal answer As Action(Of Form)) As String
        Dim shown As String = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                               If dialog Is Nothing Then Return
                               t.Stop()
                               Dim text = dialog.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                               shown = dialog.Text & ": " & If(text Is Nothing, "", text.GetValue(dialog).ToString)
                               answer(dialog)
                           End Sub
        t.Start()
        action()
        t.Stop()
        Return shown
    End Function

    ''' <summary>
    ''' Runs the action and answers the message box it shows; returns what the box said.
    ''' </summary>
    Protected Shared Function Says(ByVal action As Action, Optional ByVal result As DialogResult = DialogResult.OK) As String
        Return OnDialog(action, Sub(f) f.DialogResult = result)
    End Function

    ''' <summary>
    ''' Runs the action and saves through the file dialog it opens, under the given path.
    ''' </summary>
    Protected Shared Sub SaveAs(ByVal dialog As FileDialog, ByVal path As String, ByVal action As Action)
        dialog.FileName = path
        OnDialog(action, Sub(f) CType(f.AcceptButton, Button).PerformClick())
    End Sub

    ''' <summary>
    ''' Raises a control's event as the user's action does, through its protected On... method.
    ''' </summary>
    Protected Shared Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Types a number into the ISBN box, field by field from the publisher on.
    ''' </summary>
    Protected Sub Type(ByVal publisher As String, ByVal title As String, Optional ByVal checkDigit As String = Nothing)
        If checkDigit IsNot Nothing Then Form.myIsbnBox.CheckTextBox.Text = checkDigit
        Form.myIsbnBox.PubNrTextBox.Text = publisher
        Form.myIsbnBox.TtlTextBox.Text = title
    End Sub

    ''' <summary>
    ''' The number that a barcode picture holds.
    ''' </summary>
    Protected Shared Function Decode(ByVal picture As Image) As String
        Return New ZXing.BarcodeReader().Decode(New Bitmap(picture)).Text
    End Function

    ''' <summary>
    ''' A new folder for the files that a test writes.
    ''' </summary>
    Protected Shared Function NewFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ISBN_Nummer_Projekt.My.Settings.Vor_Beenden_Nachfragen = False
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
        Form.Dispose()
    End Sub

End Class
