' Stand-in for NX, the CAD system loading SyriRen.
Public Class Session
    Public Parts As New PartCollection
    Public Shared Function GetSession() As Session
        Static theSession As New Session
        Return theSession
    End Function
End Class
Public Class PartCollection
    Public Work As New Part
End Class
Public Class Part
    Public DrawingSheets As New DrawingSheetCollection
End Class
Public Class DrawingSheetCollection
    Public CurrentDrawingSheet As Drawings.DrawingSheet
End Class
Namespace Drawings
    Public Class DrawingSheet
    End Class
End Namespace
Public Module Host
    Public Sub Main(args As String())
        ' CurrentDrawingSheet is set only when an argument equals "sheet", otherwise Nothing.
        Session.GetSession().Parts.Work.DrawingSheets.CurrentDrawingSheet = If(args.Contains("sheet"), New Drawings.DrawingSheet, Nothing)
        Type.GetType("SyriRen.UgSapSetupMoban, SyriRen").GetMethod("Main").Invoke(Nothing, Nothing)
    End Sub
End Module
