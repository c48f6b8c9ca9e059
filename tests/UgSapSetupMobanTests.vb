Imports System.Windows.Forms
Imports Xunit
Public Class UgSapSetupMobanTests
    ' Answers each window: "English", then OK; notes langname or caption.
    <Theory, InlineData(True), InlineData(False)>
    Public Sub MainShowsLangnameOrNotice(sheet As Boolean)
        Dim seen As New List(Of String), answer As New Timer
        AddHandler answer.Tick, Sub()
            Dim top As Object = Application.OpenForms(Application.OpenForms.Count - 1)
            top.Controls(0).Text = "English"
            seen.Add(If(TypeOf top Is LansaraUgSapClass.FormUgSetupMoBan, top.langname, top.Text))
            top.DialogResult = DialogResult.OK
        End Sub
        answer.Start()
        NXOpen.Host.Main(If(sheet, {"sheet"}, {}))
        answer.Stop()
        Assert.Equal(If(sheet, 2, 1), seen.Count)
        Assert.Equal(If(sheet, "English", "提示"), seen(0))
    End Sub
End Class
