' Measures how much room a text takes in the drawing: a temporary text box gets the stored font
' and size, its padded width is formatted as a distance through the UnitsOfMeasure object, its
' height is saved as Höhe, and the box is deleted.
Imports SolidEdgeFramework
Imports SolidEdgeFrameworkSupport

Module TestText

    Public Breite As Double

    Public Function TextFeldWidth(ByVal Text As String, ByVal objTxtbox As SolidEdgeFrameworkSupport.TextBox, ByVal objTxtboxs As SolidEdgeFrameworkSupport.TextBoxes, ByVal UOM As UnitsOfMeasure) As String
        Dim Grad As Double

        ' The objTxtbox argument is replaced here, so only objTxtboxs decides where the box is
        ' made.
        objTxtbox = objTxtboxs.Add(0, 0, 0)
        objTxtbox.Layer = "Passmaß"
        objTxtbox.Edit.Font = GetSchriftart()
        ' The first read follows the current culture, so text with the other separator is retried
        ' with a point under the invariant culture.
        Try
            Grad = Double.Parse(GetSchriftgrad, Globalization.NumberStyles.Float)
        Catch ex As Exception
            Grad = Double.Parse(Replace(GetSchriftgrad, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        objTxtbox.Edit.TextSize = Grad
        objTxtbox.Text = Text
        objTxtbox.PlacementType = SolidEdgeFrameworkSupport.TextPlacementTypeConstants.seTextPlacementAnywhere
        TextFeldWidth = UOM.FormatUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, objTxtbox.Width + 0.0001)
        SetHöhe(CStr(objTxtbox.Height))
        objTxtbox.Delete()
    End Function

End Module
