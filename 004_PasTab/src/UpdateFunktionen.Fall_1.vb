' Builds a table of tolerance texts on a drawing sheet from the dimensions found in objVars.
' Fall_1 first removes the old text boxes on the Passmaß layer and reads the row height, anchor
' offsets and column widths from Reg. It then calls KopfFußZeile.Kopfzeile and walks objVars,
' writing one row through KopfFußZeile.TextNormal and TextHalbe for each dimension of a matching
' display type. Reg.GetSelectPos chooses the anchor held in KopfFußZeile.Xr and Yr, and whether y1
' moves up or down per row. Reg.GetForm chooses the columns, and the loop also rewrites each
' dimension's tolerance texts with explicit signs before a Finally block restores the UI.
Imports SolidEdgeFramework
Imports SolidEdgeFrameworkSupport
Imports SolidEdgeDraft
Imports SolidEdgeConstants
Imports System.Runtime.InteropServices

Partial Public Class UpdateFunktionen
    ''' <summary>
    ''' The steps depend on their order: the layer is cleared before any row is drawn, every setting
    ''' is parsed before a position is computed, and Xr and Yr are set before the row loop reads
    ''' them. With no Catch in the outer Try, an exception leaves the method once Finally has run.
    ''' </summary>
    Public Sub Fall_1()
        Try
        ' The controls stay disabled while text boxes are deleted and created, so they cannot be
        ' used mid-run; Finally turns them back on.
        objToolBar.Enabled = False
        objTabControl.Enabled = False
        objButton.Enabled = False
        ' The bar is reset here, but its Maximum is set only after the settings are parsed and the
        ' anchor is chosen.
        ProgressBar1.Value = 0

        ' The layer stays hidden while its text boxes are replaced and is shown again in Finally.
        objPassmaßLayer.Show = False

        ' ##########################################
        ' ##########################################
        If objPassmaßLayer.IsEmpty = False Then
            ' Alerts are off only for the deletions; if a Delete throws, Finally turns them back
            ' on.
            objApp.DisplayAlerts = False
            Dim NN As Integer
            ' The collection is 1-based. Counting down from Count keeps every remaining index
            ' valid, because deleting item NN shifts only the items after it; counting up would
            ' skip the box that moves into the freed slot.
            For NN = objTxtboxs.Count To 1 Step -1
                ' Only boxes whose layer name is exactly Passmaß are removed, and text boxes on
                ' other layers stay.
                If objTxtboxs.Item(NN).Layer = "Passmaß" Then
                    objTxtboxs.Item(NN).Delete()
                End If
            Next NN
            objApp.DisplayAlerts = True
        End If
        Dim VarCount As Integer
        ' Count is read once, and both the row loop and the progress bar use this value.
        VarCount = objVars.Count

        ' H is the row height and the step y1 moves by. T1 to T6 are anchor offsets used in pairs
        ' by the position choice. B1 to B5 are column widths, each added to x to reach the next
        ' column.
        Dim H As Double
        Dim T1 As Double
        Dim T2 As Double
        Dim T3 As Double
        Dim T4 As Double
        Dim T5 As Double
        Dim T6 As Double
        Dim B1 As Double
        Dim B2 As Double
        Dim B3 As Double
        Dim B4 As Double
        Dim B5 As Double

        Try
            ' Each setting is first converted under the current culture. If that fails, the comma
            ' is replaced by a point and the value is converted again under the invariant culture.
            ' A second failure propagates out of this method.
            H = Double.Parse(Reg.GetHöhe, Globalization.NumberStyles.Float)
        Catch ex As Exception
            ' Example: the text 12,5 fails the first parse on a system whose decimal separator is
            ' a point, because Float does not allow a group separator, and then reads as 12.5
            ' here.
            H = Double.Parse(Replace(Reg.GetHöhe, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try

        Try
            ' Each remaining setting follows the same two-step parse.
            T1 = Double.Parse(Reg.GetT1, Globalization.NumberStyles.Float)
        Catch ex As Exception
            T1 = Double.Parse(Replace(Reg.GetT1, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            T2 = Double.Parse(Reg.GetT2, Globalization.NumberStyles.Float)
        Catch ex As Exception
            T2 = Double.Parse(Replace(Reg.GetT2, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            T3 = Double.Parse(Reg.GetT3, Globalization.NumberStyles.Float)
        Catch ex As Exception
            T3 = Double.Parse(Replace(Reg.GetT3, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            T4 = Double.Parse(Reg.GetT4, Globalization.NumberStyles.Float)
        Catch ex As Exception
            T4 = Double.Parse(Replace(Reg.GetT4, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            T5 = Double.Parse(Reg.GetT5, Globalization.NumberStyles.Float)
        Catch ex As Exception
            T5 = Double.Parse(Replace(Reg.GetT5, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            T6 = Double.Parse(Reg.GetT6, Globalization.NumberStyles.Float)
        Catch ex As Exception
            T6 = Double.Parse(Replace(Reg.GetT6, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            B1 = Double.Parse(Reg.GetB1, Globalization.NumberStyles.Float)
        Catch ex As Exception
            B1 = Double.Parse(Replace(Reg.GetB1, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            B2 = Double.Parse(Reg.GetB2, Globalization.NumberStyles.Float)
        Catch ex As Exception
            B2 = Double.Parse(Replace(Reg.GetB2, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            B3 = Double.Parse(Reg.GetB3, Globalization.NumberStyles.Float)
        Catch ex As Exception
            B3 = Double.Parse(Replace(Reg.GetB3, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            B4 = Double.Parse(Reg.GetB4, Globalization.NumberStyles.Float)
        Catch ex As Exception
            B4 = Double.Parse(Replace(Reg.GetB4, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            B5 = Double.Parse(Reg.GetB5, Globalization.NumberStyles.Float)
        Catch ex As Exception
            B5 = Double.Parse(Replace(Reg.GetB5, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try

        ' Kopfzeile receives the same unit, sheet and text box objects as the row calls, and it
        ' runs before any row is drawn and before Xr and Yr are set below.
        KopfFußZeile.Kopfzeile(UOM, objSheetSetup, objTxtboxs,
            objTxtbox)

        Dim x1 As Double
        Dim y1 As Double

        ' Each case sets the anchor Xr and Yr in KopfFußZeile and the first row's y1. A value
        ' other than 1, 2 or 3 leaves y1 at 0 and Xr and Yr as they were, and the row loop then
        ' draws nothing because its own Select has no branch for that value.
        Select Case Reg.GetSelectPos
            Case 1
                KopfFußZeile.Yr = T1
                KopfFußZeile.Xr = T2

                ' Rows start one height above the anchor and later rows go upward, since case 1
                ' adds H after each row. Example: T1 = 20 and H = 5 put the first row at 25 and
                ' the next at 30.
                y1 = KopfFußZeile.Yr + H
            Case 2
                KopfFußZeile.Yr = T4
                KopfFußZeile.Xr = T3

                y1 = (objSheetSetup.SheetHeight - UOM.ParseUnit(UnitTypeConstants.igUnitDistance, T4)) - H
                ' The first row sits two heights below the line T4 under the top edge, and later
                ' rows go downward. Example: SheetHeight 297, T4 = 10 and H = 5 give y1 = 277,
                ' then 272 for the next row.
                y1 = objSheetSetup.SheetHeight - T4 - (H * 2)
            Case 3
                KopfFußZeile.Yr = T5
                KopfFußZeile.Xr = T6

                ' This is the same rule as case 2, measured from T5. Rows again go downward, and
                ' the loop aligns them to the right using T6.
                y1 = (objSheetSetup.SheetHeight - T5) - (H * 2)
        End Select
        ' There is one progress step per item in objVars, including items that produce no row.
        ProgressBar1.Maximum = VarCount
        objToolBar.Enabled = False
        objTabControl.Enabled = False
        objButton.Enabled = False
        With objPassmaßLayer
            Dim NN As Integer
            ' Each item is tested first for its type and then for its display type. An item that
            ' fails either test adds no row and leaves y1 unchanged.
            For NN = 1 To VarCount
                ProgressBar1.Value = NN
                ' Only items with this type value are assigned to the shared objDim, and only
                ' display types 9, 2 and 3 go on to produce a row; everything read below comes
                ' from objDim.
                If objVars.Item(NN).type = 488188096 Then
                    objDim = objVars.Item(NN)
                    If objDim.DisplayType = 9 Or objDim.DisplayType = 2 _
                            Or objDim.DisplayType = 3 Then

                        ' ####################################
                        ' Maßlinie
                        Dim sd As String
                        Dim c As Integer
                        Dim sup As String
                        Dim sdown As String
                        Dim VarTol As Double
                        Dim VarTolUn As Double
                        Dim FeldText As String
                        Dim sdim As String
                        Dim sdimVar As String

                        ' The value is formatted as a distance and its last two characters are cut
                        ' off. The rest must convert with CDbl below, and a text shorter than two
                        ' characters makes Left throw, which ends the run through Finally.
                        sd = UOM.FormatUnit(UnitTypeConstants.igUnitDistance, objDim.Value)
                        c = Len(sd)
                        sd = Left(sd, c - 2)
                        ' FeldText is the nominal text followed by the tolerance symbol, and it
                        ' fills the first column in every form.
                        FeldText = sd & " " & objDim.PrimaryToleranceSymbol
                        sup = objDim.PrimaryUpperTolerance
                        sdown = objDim.PrimaryLowerTolerance
                        ' In Visual Basic an empty string also compares equal to Nothing, so both
                        ' a missing and an empty tolerance show as a dash in the stacked deviation
                        ' text.
                        If sup = Nothing Then sup = "-"
                        If sdown = Nothing Then sdown = "-"
                        ' sdim keeps the tolerance texts as they were read, before the write-back
                        ' below changes their signs, and stacks upper over lower with a line feed.
                        sdim = sup & vbLf & sdown

                        ' This writes the parsed number back into the drawing dimension itself.
                        ' The fallback reads the text with a point through Val, so an empty
                        ' tolerance counts as 0.
                        Try
                            objDim.PrimaryUpperTolerance = Double.Parse(objDim.PrimaryUpperTolerance, Globalization.NumberStyles.Float)
                        Catch ex As Exception
                            ' Val reads up to the first character it cannot parse and returns 0
                            ' when the text has no leading number.
                            objDim.PrimaryUpperTolerance = Val(Replace(objDim.PrimaryUpperTolerance, ",", "."))
                        End Try

                        ' Both branches give sd plus the signed upper value. Example: sd 25 and
                        ' upper -0.02 give 24.98. The result is replaced below whenever the
                        ' tolerance text starts with a sign or a digit.
                        If objDim.PrimaryUpperTolerance < 0 Then
                            VarTol = CDbl(sd) - Math.Abs(CDbl(objDim.PrimaryUpperTolerance))
                        Else
                            VarTol = CDbl(sd) + Math.Abs(CDbl(objDim.PrimaryUpperTolerance))
                        End If

                        Try
                            ' sdown still holds the text from before this write-back, which is why
                            ' the plus test below reads sdown and not the property.
                            objDim.PrimaryLowerTolerance = Double.Parse(objDim.PrimaryLowerTolerance, Globalization.NumberStyles.Float)
                        Catch ex As Exception
                            objDim.PrimaryLowerTolerance = Val(Replace(objDim.PrimaryLowerTolerance, ",", "."))

                        End Try
                        ' The write-back drops the plus of a positive lower deviation, as in an interference
                        ' fit, so it is put back and the value is added below.
                        If Left(sdown, 1) = "+" Then objDim.PrimaryLowerTolerance = "+" & objDim.PrimaryLowerTolerance

                        ' Only the first character of the written-back upper text is tested.
                        Feld = objDim.PrimaryUpperTolerance

                        ' A leading sign means the text already carries its direction, so the
                        ' signed value is added. A leading digit means a positive deviation: it is
                        ' added and then written back with a plus. Example: sd 25 and upper 0.021
                        ' give VarTol 25.021 and the text +0.021.
                        If Left(Feld, 1) = "+" Then
                            VarTol = CDbl(sd) + CDbl(objDim.PrimaryUpperTolerance)
                        End If
                        If Left(Feld, 1) = "-" Then
                            VarTol = CDbl(sd) + CDbl(objDim.PrimaryUpperTolerance)
                        End If
                        If Left(Feld, 1) = "0" Or Left(Feld, 1) = "1" Or _
                            Left(Feld, 1) = "2" Or Left(Feld, 1) = "3" Or _
                            Left(Feld, 1) = "4" Or Left(Feld, 1) = "5" Or _
                            Left(Feld, 1) = "6" Or Left(Feld, 1) = "7" Or _
                        Left(Feld, 1) = "8" Or Left(Feld, 1) = "9" Then
                            VarTol = CDbl(sd) + CDbl(objDim.PrimaryUpperTolerance)
                            objDim.PrimaryUpperTolerance = "+" & objDim.PrimaryUpperTolerance
                        End If

                        Feld = objDim.PrimaryLowerTolerance

                        ' A lower deviation that was given its plus back above, such as +0.008, is
                        ' added, so sd 25 gives 25.008. A text such as -0.013 is also added and
                        ' gives 24.987.
                        If Left(Feld, 1) = "+" Then
                            VarTolUn = CDbl(sd) + CDbl(objDim.PrimaryLowerTolerance)
                        End If
                        If Left(Feld, 1) = "-" Then
                            VarTolUn = CDbl(sd) + CDbl(objDim.PrimaryLowerTolerance)
                        End If
                        ' A lower text that starts with a digit is treated as a negative
                        ' deviation: the value is subtracted and a minus is written back. Example:
                        ' sd 25 and lower 0.013 give VarTolUn 24.987 and the text -0.013.
                        If Left(Feld, 1) = "0" Or Left(Feld, 1) = "1" Or _
                            Left(Feld, 1) = "2" Or Left(Feld, 1) = "3" Or _
                            Left(Feld, 1) = "4" Or Left(Feld, 1) = "5" Or _
                            Left(Feld, 1) = "6" Or Left(Feld, 1) = "7" Or _
                            Left(Feld, 1) = "8" Or Left(Feld, 1) = "9" Then
                            VarTolUn = CDbl(sd) - CDbl(objDim.PrimaryLowerTolerance)

                            objDim.PrimaryLowerTolerance = _
                                "-" & objDim.PrimaryLowerTolerance
                        End If

                        ' sdimVar stacks the two limits, upper over lower, for the forms that show
                        ' them in one TextHalbe cell. Concatenating a Double formats it in the
                        ' current culture.
                        sdimVar = VarTol & vbLf & VarTolUn

                        ' The row layout repeats the position choice made before the loop: case 1
                        ' moves y1 up by H after each row, and cases 2 and 3 move it down.
                        Select Case Reg.GetSelectPos
                            Case 1
                                ' GetForm picks the columns from left to right. Form 0 is the
                                ' field with stacked deviations (B1, B2) and form 1 the field with
                                ' stacked limits (B1, B5). Form 2 shows all three (B1, B2, B5),
                                ' form 3 shows the field, the deviations and each limit in its own
                                ' cell (B1 to B4), and form 4 shows the field and each limit (B1,
                                ' B3, B4). Any other value draws nothing and leaves y1 unchanged.
                                Select Case Reg.GetForm
                                    Case 0
                                        ' X - Wert
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, _
                                            objTxtbox, KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                        ' The second column starts at the anchor plus the first
                                        ' width, converted as a distance by UOM.ParseUnit, while
                                        ' the width itself is passed on as text.
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, _
                                            objTxtboxs, objTxtbox, KopfFußZeile.Xr + _
                                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, _
                                            B1), y1, sdim, CStr(B2))
                                        ' Y - Wert:
                                        y1 = y1 + H
                                    Case 1
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, _
                                            objTxtbox, KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, _
                                            objTxtboxs, objTxtbox, KopfFußZeile.Xr + _
                                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, _
                                            B1), y1, sdimVar, CStr(B5))
                                        ' Y - Wert:
                                        y1 = y1 + H
                                    Case 2
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, _
                                            objTxtbox, KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                            (KopfFußZeile.Xr + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1)), _
                                            y1, sdim, CStr(B2))
                                        ' The stacked-limit cell follows the deviation cell, so
                                        ' its x adds both B1 and B2.
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                            (KopfFußZeile.Xr + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1) _
                                            + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B2)), y1, sdimVar, CStr(B5))
                                        ' Y - Wert:
                                        y1 = y1 + H
                                    Case 3
                                        ' X - Wert
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                            KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                            (KopfFußZeile.Xr + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1)), _
                                            y1, sdim, CStr(B2))
                                        ' VarTol and VarTolUn go into separate full cells of
                                        ' widths B3 and B4, converted to text with CStr in the
                                        ' current culture.
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                        (KopfFußZeile.Xr + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1) + _
                                        UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B2)), y1, CStr(VarTol), CStr(B3))
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                        (KopfFußZeile.Xr + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1) + _
                                        UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B2) + _
                                        UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B3)), y1, CStr(VarTolUn), CStr(B4))
                                        ' Y - Wert:
                                        y1 = y1 + H
                                    Case 4
                                        ' X - Wert
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                            KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                        ' Form 4 has no deviation column, so the upper limit
                                        ' starts right after B1.
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                            (KopfFußZeile.Xr + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1)), _
                                            y1, CStr(VarTol), CStr(B3))
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                            (KopfFußZeile.Xr + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1) + _
                                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B3)), y1, CStr(VarTolUn), CStr(B4))
                                        ' Y - Wert:
                                        y1 = y1 + H
                                End Select
                            ' Position 2 draws the same columns as position 1, starting from Xr =
                            ' T3, but steps y1 down so that rows run from the top anchor toward
                            ' the bottom.
                            Case 2
                                Select Case Reg.GetForm
                                    Case 0
                                        ' X - Wert
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, _
                                                objTxtbox, KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, _
                                            objTxtbox, (KopfFußZeile.Xr + _
                                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1)), y1, sdim, CStr(B2))
                                        ' Y - Wert:
                                        y1 = y1 - H
                                    Case 1
                                        ' X - Wert
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                            KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, _
                                        objTxtboxs, objTxtbox, KopfFußZeile.Xr + _
                                        UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1), y1, sdimVar, CStr(B5))
                                        ' Y - Wert:
                                        y1 = y1 - H
                                    Case 2
                                        ' X - Wert
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                            KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                            (KopfFußZeile.Xr + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1)), _
                                            y1, sdim, CStr(B2))
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                        (KopfFußZeile.Xr + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1) + _
                                        UOM.ParseUnit(UnitTypeConstants.igUnitDistance, _
                                        B2)), y1, sdimVar, CStr(B5))
                                        ' Y - Wert:
                                        y1 = y1 - H
                                    ' This is the four-cell layout of form 3, drawn downward.
                                    Case 3
                                        ' X - Wert
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                            KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                        (KopfFußZeile.Xr + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1)), _
                                            y1, sdim, CStr(B2))
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                        (KopfFußZeile.Xr + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1) _
                                        + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B2)), y1, CStr(VarTol), CStr(B3))
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                        (KopfFußZeile.Xr + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1) _
                                        + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B2) +
                                        UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B3)), y1, CStr(VarTolUn), CStr(B4))
                                        ' Y - Wert:
                                        y1 = y1 - H
                                    Case 4
                                        ' X - Wert
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                            KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                        (KopfFußZeile.Xr + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, _
                                                       B1)), y1, CStr(VarTol), CStr(B3))
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                        (KopfFußZeile.Xr + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, _
                                                       B1) + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B3)), _
                                                           y1, CStr(VarTolUn), CStr(B4))
                                        ' Y - Wert:
                                        y1 = y1 - H
                                End Select
                            ' Position 3 aligns the table to the right: x1 is the sheet width
                            ' minus T6 minus every column width of the chosen form, so the last
                            ' column ends T6 from the right edge in every form. Example: width
                            ' 420, T6 = 10 and converted widths of 30 and 20 for form 0 give x1 =
                            ' 360.
                            Case 3
                                Select Case Reg.GetForm
                                    Case 0
                                        ' X - Wert
                                        x1 = (objSheetSetup.SheetWidth - T6) - _
                                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1) - _
                                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B2)
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, _
                                            objTxtboxs, objTxtbox, x1, y1, FeldText, CStr(B1))
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, _
                                            objTxtboxs, objTxtbox, _
                                            (x1 + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, _
                                                                   B1)), y1, sdim, CStr(B2))
                                        ' The next row goes H lower.
                                        y1 = y1 - H
                                    Case 1
                                        ' X - Wert
                                        x1 = (objSheetSetup.SheetWidth - T6) - _
                                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1)
                                        ' B5 is also subtracted because form 1's second column has
                                        ' width B5, which keeps the row's right end at SheetWidth
                                        ' minus T6.
                                        x1 = (x1 - UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B5))
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, _
                                            objTxtbox, x1, y1, FeldText, CStr(B1))
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, _
                                            objTxtboxs, objTxtbox, _
                                            (x1 + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1)), y1, sdimVar, CStr(B5))
                                        ' Y - Wert:
                                        y1 = y1 - H
                                    Case 2
                                        ' X - Wert
                                        x1 = (objSheetSetup.SheetWidth - T6) - _
                                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1)
                                        x1 = (x1 - UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B2))
                                        ' Form 2 has three columns, so all three widths B1, B2 and
                                        ' B5 are taken off before the first cell is drawn.
                                        x1 = (x1 - UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B5))
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, _
                                            objTxtboxs, objTxtbox, x1, y1, FeldText, CStr(B1))
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, _
                                            objTxtboxs, objTxtbox, (x1 + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, _
                                                                           B1)), y1, sdim, CStr(B2))
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                            (x1 + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1) +
                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B2)), y1, sdimVar, CStr(B5))
                                        ' Y - Wert:
                                        y1 = y1 - H
                                    Case 3
                                        ' X - Wert
                                        x1 = (objSheetSetup.SheetWidth - T6) - _
                                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1)
                                        x1 = (x1 - UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B2))
                                        x1 = (x1 - UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B3))
                                        ' Form 3 subtracts all four widths B1 to B4, matching its
                                        ' four cells.
                                        x1 = (x1 - UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B4))
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, _
                                            objTxtboxs, objTxtbox, x1, y1, FeldText, CStr(B1))
                                        KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                            (x1 + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1)), _
                                            y1, sdim, CStr(B2))
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, _
                                        objTxtbox, (x1 + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1) +
                                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B2)), y1, CStr(VarTol), CStr(B3))
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, _
                                        objTxtbox, (x1 + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1) +
                                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B2) +
                                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B3)), y1, CStr(VarTolUn), CStr(B4))
                                        ' Y - Wert:
                                        y1 = y1 - H
                                    Case 4
                                        ' X - Wert
                                        x1 = (objSheetSetup.SheetWidth - T6) - _
                                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1)
                                        ' Form 4 leaves out B2 and B5, matching its three cells
                                        ' B1, B3 and B4.
                                        x1 = (x1 - UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B3)) - _
                                            UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B4)
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, _
                                            x1, y1, FeldText, CStr(B1))
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, _
                                            objTxtbox, (x1 + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1)), _
                                            y1, CStr(VarTol), CStr(B3))
                                        KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, _
                                            objTxtbox, (x1 + UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B1) +
                                                UOM.ParseUnit(UnitTypeConstants.igUnitDistance, B3)), y1, CStr(VarTolUn), CStr(B4))
                                        ' Y - Wert:
                                        y1 = y1 - H
                                End Select
                            ' Any other position draws no row, but the progress bar still
                            ' advances.
                            Case Else

                        End Select
                    End If
                End If
            Next NN
    End With
    ' ##########################################
    ' ##########################################
        Finally
        ' These steps also run when a setting or a row throws, so the controls, the alerts and
        ' the layer always come back.
        ProgressBar1.Value = 0
        objToolBar.Enabled = True
        objTabControl.Enabled = True
        objButton.Enabled = True
        objApp.DisplayAlerts = True
        objPassmaßLayer.Show = True
        ' objLayerOld becomes the active layer again once the run is over.
        objLayerOld.Activate()
        ' ObjReset runs as the very last step, after every control, the alerts and both layers
        ' have been restored.
        ObjReset()
        End Try
    End Sub

End Class
