' Runs the host with and without a current sheet, answering each dialog from a timer, and checks
' which dialogs appeared.
Imports System.Windows.Forms
Imports Xunit
Public Class UgSapSetupMobanTests
    <Theory, InlineData(True), InlineData(False)>
    Public Sub MainShowsLangnameOrNotice(sheet As Boolean)
        Dim seen As New List(Of String), answer As New Timer, shown As Form
        AddHandler answer.Tick, Sub()
            ' The newest open form is the dialog now waiting.
            Dim top As Object = Application.OpenForms(Application.OpenForms.Count - 1)
            shown = If(shown, top)
            top.Controls(0).Text = "English"
            ' Records the setup form's langname, or any other dialog's title.
            seen.Add(If(TypeOf top Is LansaraUgSapClass.FormUgSetupMoBan, top.langname, top.Text))
            top.DialogResult = DialogResult.OK
        End Sub
        answer.Start()
        NXOpen.Host.Main(If(sheet, {"sheet"}, {}))
        answer.Stop()
        Assert.True(shown.IsDisposed Or Not sheet)
        ' With a sheet two dialogs are answered, the setup form first; without one, only the "提示"
        ' dialog.
        Assert.Equal(If(sheet, 2, 1), seen.Count)
        Assert.Equal(If(sheet, "English", "提示"), seen(0))
    End Sub
End Class
