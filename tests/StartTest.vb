' The start as the host runs it: add-in, start-up, ribbon, and a first ribbon job.
Imports Xunit
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Public Class StartTest

    <Fact>
    Public Sub Hoehe_angleichen_ueber_den_Ribbon()
        Dim ribbon = Starten()
        Dim folie = PPT.ActivePresentation.Slides(1)
        Dim a = folie.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, 10, 10, 100, 40)
        Dim b = folie.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, 200, 10, 100, 90)
        folie.Shapes.Range(New Object() {a.Name, b.Name}).Select()

        ribbon.btn_Hoehe_Click(Knopf("btn_Hoehe"))

        Assert.Equal(40.0F, b.Height)
    End Sub

End Class
