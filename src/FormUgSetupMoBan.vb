' The template setup dialog: a language name and OK.
Imports System.Windows.Forms
Namespace Global.LansaraUgSapClass
    ''' <summary>
    ''' Dialog that the OK button closes with DialogResult.OK; langname then returns the typed text.
    ''' </summary>
    Public Class FormUgSetupMoBan
        Inherits Form
        Private ReadOnly langBox As New TextBox
        Public Sub New(workPart As NXOpen.Part, sheet As NXOpen.Drawings.DrawingSheet)
            ' langBox goes in first, so it is Controls(0), which the test fills in.
            Controls.AddRange({langBox, New Button With {.Text = "确定", .DialogResult = DialogResult.OK, .Top = 30}})
        End Sub
        Public Function langname() As String
            Return langBox.Text
        End Function
    End Class
End Namespace
