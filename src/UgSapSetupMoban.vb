' Reads the work part's current drawing sheet, warns and exits when none is available, otherwise
' passes part and sheet to a modal setup dialog and shows its langname on OK.
Imports System.Windows.Forms
Imports NXOpen
Imports NXOpen.UF
Imports NXOpen.Utilities
Imports LansaraUgSapClass
Imports NXOpen.Drawings


Module UgSapSetupMoban

    Sub Main()
        Dim theSession As NXOpen.Session = NXOpen.Session.GetSession()
        If theSession Is Nothing Then
            MsgBox("此文件没有解锁，请与开发商联系！", 64, "提示")
            Exit Sub
        End If

        Dim sheet As NXOpen.Drawings.DrawingSheet = Nothing
        Dim workPart As Part = theSession.Parts.Work

        ' Any exception reading the sheet gets the same notice and exit as a missing sheet.
        Try
            sheet = workPart.DrawingSheets.CurrentDrawingSheet

            If sheet Is Nothing Then
                MsgBox("请检查当前激活的工作环境是否为工程图环境或有无图纸!", 64, "提示")
                Exit Sub

            End If

        Catch eX As Exception

            MsgBox("请检查当前激活的工作环境是否为工程图环境或有无图纸!", 64, "提示")
            Exit Sub

        End Try

        Using frmSetupMoBan As LansaraUgSapClass.FormUgSetupMoBan = New FormUgSetupMoBan(workPart, sheet)
        ' Any result other than OK ends without a message.
        If frmSetupMoBan.ShowDialog() = DialogResult.OK Then
            MsgBox(frmSetupMoBan.langname)
            Return
        End If
        End Using
    End Sub
End Module
