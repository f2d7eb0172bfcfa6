' Rebuilds a table of toleranced dimensions as text boxes on the drawing's table layer, with one
' row per qualifying dimension. Fall_2 first deletes the text boxes left on that layer by an
' earlier run. It then reads the row height, position offsets and column widths from Reg, calls
' KopfFußZeile.Kopfzeile, and picks a start point and row direction from the chosen position. Each
' dimension's nominal text, deviations and computed limit sizes go to KopfFußZeile.TextNormal and
' TextHalbe in the columns the chosen form asks for. All UI locking and layer state is undone in
' one Finally block, so the controls come back even when a step throws.
Imports SolidEdgeFrameworkSupport
Imports System.Runtime.InteropServices.Marshal
Imports SolidEdgeFramework
Imports SolidEdgeConstants
Imports SolidEdgeDraft


Partial Public Class UpdateFunktionen

#Region "Fall 2"

    ''' <summary>
    ''' Takes no arguments and works only on shared members of the partial class: objVars,
    ''' objTxtboxs, objPassmaßLayer, objLayerOld, objDim, Feld, UOM, objSheetSetup and the form
    ''' controls. These must be set before the call, and objLayerOld must hold the layer to return
    ''' to, because the Finally block activates it in every case.
    ''' </summary>
    Public Sub Fall_2()


        ' One Try spans the whole method, so the Finally block below runs on every exit path,
        ' including a failed parse of a setting or of a dimension's text.
        Try
        ' The toolbar, tab control and button stay disabled while the sheet is rewritten, which
        ' keeps a second run from starting part way through.
        objToolBar.Enabled = False
        objTabControl.Enabled = False
        objButton.Enabled = False
        ProgressBar1.Value = 0

        ' The table layer stays hidden while its text boxes are deleted and recreated; the Finally
        ' block shows it again.
        objPassmaßLayer.Show = False

        ' Old rows are deleted only when the layer holds something; on an empty layer the scan
        ' over all text boxes is skipped.
        If objPassmaßLayer.IsEmpty = False Then
            ' Alerts are off only around the deletions, so no dialog interrupts the loop; the
            ' Finally block turns them on again if a delete throws.
            objApp.DisplayAlerts = False
            ' The index runs from Count down to 1 because each Delete shortens the collection.
            ' Counting upward, deleting item 3 of 5 would shift item 4 into slot 3 and the loop
            ' would skip it.
            For VariablenZaehler As Integer = objTxtboxs.Count To 1 Step -1
                ' Only text boxes whose layer name equals "Passmaß" exactly are removed; all
                ' others stay on the sheet.
                If objTxtboxs.Item(VariablenZaehler).Layer = "Passmaß" Then
                    objTxtboxs.Item(VariablenZaehler).Delete()
                End If
            Next VariablenZaehler
            objApp.DisplayAlerts = True
        End If

        ' Count is read once, and both the row loop and ProgressBar1.Maximum use this value.
        Dim VarCount As Integer = objVars.Count
        Dim Hoehe As Double
        Dim y1 As Double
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
        Dim sd As String
        Dim sdim As String
        Dim sup As String
        Dim sdown As String
        Dim c As Integer
        Dim sdimVar As String
        Dim VarTol As Double
        Dim VarTolUn As Double
        Dim x1 As Double
        Dim FeldText As String

        ' Each setting is converted directly first. If that fails, the registry is read again and
        ' converted with the decimal comma replaced by a dot under the invariant culture. If the
        ' retry also fails, the exception leaves the method through the Finally at its end.
        Try
            Hoehe = Double.Parse(Reg.GetHöhe(), Globalization.NumberStyles.Float)
        Catch ex As Exception
            Hoehe = Double.Parse(Replace(Reg.GetHöhe(), ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            T1 = Double.Parse(Reg.GetT1(), Globalization.NumberStyles.Float)
        Catch ex As Exception
            T1 = Double.Parse(Replace(Reg.GetT1(), ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            T2 = Double.Parse(Reg.GetT2(), Globalization.NumberStyles.Float)
        Catch ex As Exception
            T2 = Double.Parse(Replace(Reg.GetT2(), ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            T3 = Double.Parse(Reg.GetT3(), Globalization.NumberStyles.Float)
        Catch ex As Exception
            T3 = Double.Parse(Replace(Reg.GetT3(), ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            T4 = Double.Parse(Reg.GetT4(), Globalization.NumberStyles.Float)
        Catch ex As Exception
            T4 = Double.Parse(Replace(Reg.GetT4(), ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            T5 = Double.Parse(Reg.GetT5(), Globalization.NumberStyles.Float)
        Catch ex As Exception
            T5 = Double.Parse(Replace(Reg.GetT5(), ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            T6 = Double.Parse(Reg.GetT6(), Globalization.NumberStyles.Float)
        Catch ex As Exception
            T6 = Double.Parse(Replace(Reg.GetT6(), ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            B1 = Double.Parse(Reg.GetB1(), Globalization.NumberStyles.Float)
        Catch ex As Exception
            B1 = Double.Parse(Replace(Reg.GetB1(), ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            B2 = Double.Parse(Reg.GetB2(), Globalization.NumberStyles.Float)
        Catch ex As Exception
            B2 = Double.Parse(Replace(Reg.GetB2(), ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            B3 = Double.Parse(Reg.GetB3(), Globalization.NumberStyles.Float)
        Catch ex As Exception
            B3 = Double.Parse(Replace(Reg.GetB3(), ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            B4 = Double.Parse(Reg.GetB4(), Globalization.NumberStyles.Float)
        Catch ex As Exception
            B4 = Double.Parse(Replace(Reg.GetB4(), ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            B5 = Double.Parse(Reg.GetB5(), Globalization.NumberStyles.Float)
        Catch ex As Exception
            B5 = Double.Parse(Replace(Reg.GetB5(), ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try

        ' Called once, before the position is evaluated, with the same unit, sheet and text box
        ' objects the rows use. This run's values of KopfFußZeile.Yr and Xr are assigned only
        ' after this call.
        KopfFußZeile.Kopfzeile(UOM, objSheetSetup, objTxtboxs, objTxtbox)

        ' The chosen position sets the row origin and direction. Position 1 starts one row height
        ' above T1 and grows upward. Positions 2 and 3 start two row heights below T4 or T5,
        ' measured from the sheet top, and grow downward. For any other value y1 stays 0 and no
        ' rows are written.
        Select Case Reg.GetSelectPos()
            ' Example: T1 0.02 and Hoehe 0.005 put the first row at y1 0.025; each later row adds
            ' 0.005, so the third row sits at 0.035.
            Case 1
                KopfFußZeile.Yr = T1
                KopfFußZeile.Xr = T2
                y1 = KopfFußZeile.Yr + Hoehe
            Case 2
                KopfFußZeile.Yr = T4
                KopfFußZeile.Xr = T3
                y1 = objSheetSetup.SheetHeight - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance, UnitString:=T4) - Hoehe
                ' This assignment replaces the value computed on the line above. Example: sheet
                ' height 0.297, T4 0.01 and Hoehe 0.005 give y1 = 0.277.
                y1 = objSheetSetup.SheetHeight - T4 - (Hoehe * 2)
            ' Example: sheet height 0.21, T5 0.01 and Hoehe 0.005 give y1 0.19 for the first row,
            ' and the rows then step down by 0.005. Xr receives T6 here, but the rows of this
            ' position compute their own x from the right sheet edge.
            Case 3
                KopfFußZeile.Yr = T5
                KopfFußZeile.Xr = T6
                y1 = objSheetSetup.SheetHeight - T5 - (Hoehe * 2)
            ' An unknown position leaves y1 at 0 and Xr and Yr unchanged. The loop still runs and
            ' still rewrites the tolerances, but the inner Select writes no row.
            Case Else
        End Select

        ' Value is set to the loop index, which runs from 1 to VarCount, so it stays within
        ' Maximum. With no variables the loop is skipped and no rows are written.
        ProgressBar1.Maximum = VarCount
        objToolBar.Enabled = False
        objTabControl.Enabled = False
        objButton.Enabled = False
        For VariablenZaehler As Integer = 1 To VarCount Step 1
            ProgressBar1.Value = VariablenZaehler

            ' Only items whose type property equals this value are taken as dimensions and
            ' assigned to objDim; any other variable is skipped without a row.
            If objVars.Item(VariablenZaehler).type = 488188096 Then
                objDim = objVars.Item(VariablenZaehler)
                ' Dimensions with any other display type get no row, and their tolerances are not
                ' rewritten.
                If objDim.DisplayType = CType(9, SolidEdgeFrameworkSupport.DimDispTypeConstants) Or objDim.DisplayType = CType(3, SolidEdgeFrameworkSupport.DimDispTypeConstants) Then

                    ' sd is the nominal value formatted in the document's distance unit, with its
                    ' last two characters cut off: a formatted text of length 7 keeps its first 5.
                    ' A text shorter than two characters makes Left throw, which ends the run
                    ' through Finally. sd is later passed to CDbl, so what remains must parse as a
                    ' number in the current culture.
                    sd = UOM.FormatUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Dbus:=objDim.Value)
                    c = Len(sd)
                    sd = Left(sd, c - 2)
                    ' FeldText fills the first column with the cut nominal value, a space and the
                    ' tolerance symbol, so nominal "25" and symbol "H7" give "25 H7".
                    FeldText = sd & " " & objDim.PrimaryToleranceSymbol

                    sup = objDim.PrimaryUpperTolerance
                    sdown = objDim.PrimaryLowerTolerance

                    ' In Visual Basic a string compared with Nothing using = also matches the
                    ' empty string, so a missing deviation and an empty deviation are both shown
                    ' as "-".
                    If sup = Nothing Then
                        sup = "-"
                    End If
                    If sdown = Nothing Then
                        sdown = "-"
                    End If

                    ' sdim holds the raw upper and lower deviation texts on two lines, as read
                    ' before the write-back below changes them. It fills the deviation column in
                    ' forms 0, 2 and 3.
                    sdim = sup & vbLf & sdown

                    ' This writes the tolerance back into the dimension on the drawing, so running
                    ' this method changes the drawing, not just the table. If the direct
                    ' conversion fails, the value is retried through Val with its decimal comma
                    ' replaced by a dot, so an empty tolerance counts as 0.
                    Try
                        objDim.PrimaryUpperTolerance = Double.Parse(objDim.PrimaryUpperTolerance, Globalization.NumberStyles.Float)
                    Catch ex As Exception
                        objDim.PrimaryUpperTolerance = Val(Replace(objDim.PrimaryUpperTolerance, ",", "."))
                    End Try

                    ' Both branches give the nominal plus the signed upper deviation: -0.02 yields
                    ' nominal minus 0.02, and +0.02 yields nominal plus 0.02. The sign checks on
                    ' Feld below assign the same sum again.
                    If objDim.PrimaryUpperTolerance < 0 Then
                        VarTol = CDbl(sd) - Math.Abs(CDbl(objDim.PrimaryUpperTolerance))
                    Else
                        VarTol = CDbl(sd) + Math.Abs(CDbl(objDim.PrimaryUpperTolerance))
                    End If

                    Try
                        objDim.PrimaryLowerTolerance = Double.Parse(objDim.PrimaryLowerTolerance, Globalization.NumberStyles.Float)
                    Catch ex As Exception
                        objDim.PrimaryLowerTolerance = Val(Replace(objDim.PrimaryLowerTolerance, ",", "."))
                    End Try
                    ' The write-back drops the plus of a positive lower deviation, as in an interference
                    ' fit, so it is put back and the value is added below.
                    If Left(sdown, 1) = "+" Then objDim.PrimaryLowerTolerance = "+" & objDim.PrimaryLowerTolerance

                    ' Feld is a shared member, not a local. It holds the text of the deviation
                    ' just written back, so its first character can be tested.
                    Feld = objDim.PrimaryUpperTolerance

                    ' A leading "+" or "-" keeps the deviation as written, and VarTol, the upper
                    ' limit size, is the nominal plus the deviation. Nominal 25 and "+0.021" give
                    ' 25.021.
                    If Left(Feld, 1) = "+" Then
                        VarTol = CDbl(sd) + CDbl(objDim.PrimaryUpperTolerance)
                    End If

                    If Left(Feld, 1) = "-" Then
                        VarTol = CDbl(sd) + CDbl(objDim.PrimaryUpperTolerance)
                    End If

                    ' A deviation that starts with a digit has no sign. It counts as positive, is
                    ' added to the nominal and is stored back with a leading "+", so "0.021"
                    ' becomes "+0.021". Any other first character leaves VarTol as computed above
                    ' and the text unchanged.
                    If Left(Feld, 1) = "0" _
                        Or Left(Feld, 1) = "1" _
                        Or Left(Feld, 1) = "2" _
                        Or Left(Feld, 1) = "3" _
                        Or Left(Feld, 1) = "4" _
                        Or Left(Feld, 1) = "5" _
                        Or Left(Feld, 1) = "6" _
                        Or Left(Feld, 1) = "7" _
                        Or Left(Feld, 1) = "8" _
                        Or Left(Feld, 1) = "9" Then

                        VarTol = CDbl(sd) + CDbl(objDim.PrimaryUpperTolerance)

                        objDim.PrimaryUpperTolerance = "+" & (objDim.PrimaryUpperTolerance)
                    End If

                    ' Feld is reused for the lower deviation, after its write-back and after the
                    ' restored plus.
                    Feld = objDim.PrimaryLowerTolerance

                    ' Signed lower deviations are added as they stand: nominal 25 with "-0.013"
                    ' gives a lower limit of 24.987, and with "+0.015" it gives 25.015.
                    If Left(Feld, 1) = "+" Then
                        VarTolUn = CDbl(sd) + CDbl(objDim.PrimaryLowerTolerance)
                    End If

                    If Left(Feld, 1) = "-" Then
                        VarTolUn = CDbl(sd) + CDbl(objDim.PrimaryLowerTolerance)
                    End If

                    ' Unlike the upper deviation, an unsigned lower deviation is taken as
                    ' negative. It is subtracted from the nominal and stored back with a leading
                    ' "-", so nominal 25 and "0.013" give VarTolUn 24.987 and the text "-0.013".
                    If Left(Feld, 1) = "0" _
                        Or Left(Feld, 1) = "1" _
                        Or Left(Feld, 1) = "2" _
                        Or Left(Feld, 1) = "3" _
                        Or Left(Feld, 1) = "4" _
                        Or Left(Feld, 1) = "5" _
                        Or Left(Feld, 1) = "6" _
                        Or Left(Feld, 1) = "7" _
                        Or Left(Feld, 1) = "8" _
                        Or Left(Feld, 1) = "9" Then

                        VarTolUn = CDbl(sd) - CDbl(objDim.PrimaryLowerTolerance)
                        objDim.PrimaryLowerTolerance = "-" & (objDim.PrimaryLowerTolerance)
                    End If

                    ' sdimVar holds the upper limit size above the lower one on two lines, for
                    ' example "25.021" over "24.987". Forms 1 and 2 show it as one cell; forms 3
                    ' and 4 show the two values in separate cells instead.
                    sdimVar = VarTol _
                    & vbLf & VarTolUn


                    ' The outer choice sets the origin and direction of the rows, and the inner
                    ' Reg.GetForm() sets the columns. Form 0 writes nominal and deviations, form 1
                    ' nominal and limits, form 2 nominal, deviations and limits, form 3 nominal,
                    ' deviations, upper limit and lower limit, and form 4 nominal and both limits.
                    ' An unknown form writes nothing and leaves y1 where it is. Both settings are
                    ' read from Reg again for every row.
                    Select Case Reg.GetSelectPos()
                        Case 1
                            ' Each cell starts where the previous one ends: its x is Xr plus the
                            ' parsed widths of the cells to its left, and its own width is passed
                            ' as the text of its B value. Xr 0.02 with parsed widths B1 0.03 and
                            ' B2 0.015 puts the third cell at 0.065.
                            Select Case Reg.GetForm()
                                Case 0
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, sdim, CStr(B2))
                                    ' Position 1 moves up one row height after each row, so later
                                    ' dimensions sit above earlier ones.
                                    y1 = y1 + Hoehe
                                Case 1
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, sdimVar, CStr(B5))
                                    y1 = y1 + Hoehe
                                ' Form 2 places the limit column directly after the deviation
                                ' column, so its x adds both B1 and B2, and its width is B5.
                                Case 2
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, sdim, CStr(B2))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B2), y1, sdimVar, CStr(B5))
                                    y1 = y1 + Hoehe
                                ' Form 3 splits the limits into two single cells of widths B3 and
                                ' B4 after the deviation column. VarTol and VarTolUn pass through
                                ' CStr, so they use the current culture's decimal separator.
                                Case 3
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, sdim, CStr(B2))
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B2), y1, CStr(VarTol), CStr(B3))
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B2) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B3), y1, CStr(VarTolUn), CStr(B4))
                                    y1 = y1 + Hoehe
                                ' Form 4 has no deviation column, so the upper limit starts right
                                ' after the nominal at Xr plus B1, and the lower limit follows at
                                ' a further B3.
                                Case 4
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, CStr(VarTol), CStr(B3))
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B3), y1, CStr(VarTolUn), CStr(B4))
                                    y1 = y1 + Hoehe
                            End Select

                        ' Position 2 writes the same columns as position 1, starting from Xr, but
                        ' steps downward.
                        Case 2
                            Select Case Reg.GetForm()
                                Case 0
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, sdim, CStr(B2))
                                    ' Rows grow downward here, so the first dimension sits at the
                                    ' top, at the start point set before the loop.
                                    y1 = y1 - Hoehe
                                Case 1
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, sdimVar, CStr(B5))
                                    y1 = y1 - Hoehe
                                Case 2
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, sdim, CStr(B2))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B2), y1, sdimVar, CStr(B5))
                                    y1 = y1 - Hoehe
                                Case 3
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, sdim, CStr(B2))
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B2), y1, CStr(VarTol), CStr(B3))
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B2) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B3), y1, CStr(VarTolUn), CStr(B4))
                                    y1 = y1 - Hoehe
                                Case 4
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, CStr(VarTol), CStr(B3))
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B3), y1, CStr(VarTolUn), CStr(B4))
                                    y1 = y1 - Hoehe
                            End Select

                        ' Position 3 anchors the table at the right sheet edge instead of at Xr.
                        ' x1 is the sheet width minus T6 minus the total width of the columns that
                        ' form writes, so the last column ends T6 from the right edge.
                        Case 3


                            Select Case Reg.GetForm()
                                Case 0
                                    ' Example: sheet width 0.42, T6 0.01 and parsed widths B1 0.03
                                    ' and B2 0.02 give x1 0.36. The deviation cell then starts at
                                    ' 0.39 and, with its width of 0.02, ends at 0.41.
                                    x1 = (objSheetSetup.SheetWidth) - (T6) - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B2)
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, x1, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, sdim, CStr(B2))
                                    y1 = y1 - Hoehe
                                Case 1
                                    ' Form 1 has only the nominal and limit columns, so only B1
                                    ' and B5 are subtracted.
                                    x1 = (objSheetSetup.SheetWidth) - (T6) - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B5)
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, x1, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, sdimVar, CStr(B5))
                                    y1 = y1 - Hoehe
                                Case 2
                                    x1 = (objSheetSetup.SheetWidth) - (T6) - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B2) - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B5)
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, x1, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, sdim, CStr(B2))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B2), y1, sdimVar, CStr(B5))
                                    y1 = y1 - Hoehe
                                Case 3
                                    ' All four widths of form 3 are subtracted, because the row
                                    ' holds four cells side by side.
                                    x1 = (objSheetSetup.SheetWidth) - (T6) - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B2) - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B3) - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B4)
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, x1, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextHalbe _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, sdim, CStr(B2))
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B2), y1, CStr(VarTol), CStr(B3))
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B2) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B3), y1, CStr(VarTolUn), CStr(B4))
                                    y1 = y1 - Hoehe
                                Case 4
                                    ' Form 4 has no deviation column, so B2 is left out of the sum
                                    ' and out of the cell offsets.
                                    x1 = (objSheetSetup.SheetWidth) - (T6) - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B3) - UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B4)
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, x1, y1, FeldText, CStr(B1))
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1), y1, CStr(VarTol), CStr(B3))
                                    KopfFußZeile.TextNormal _
                                    (UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B1) + UOM.ParseUnit(Index:=SolidEdgeConstants.UnitTypeConstants.igUnitDistance,
                                    UnitString:=B3), y1, CStr(VarTolUn), CStr(B4))
                                    ' Rows of position 3 also grow downward from the start point
                                    ' computed before the loop.
                                    y1 = y1 - Hoehe
                            End Select

                        ' For an unknown position no row is written, but this dimension's
                        ' tolerances have already been rewritten above.
                        Case Else
                    End Select

                End If
            End If
        Next VariablenZaehler
        Finally
        ' This also runs when a setting or a row throws. It re-enables the controls and the
        ' alerts, shows the table layer again and reactivates the layer that was active before.
        ProgressBar1.Value = 0
        objToolBar.Enabled = True
        objTabControl.Enabled = True
        objButton.Enabled = True
        objApp.DisplayAlerts = True
        objPassmaßLayer.Show = True
        objLayerOld.Activate()
        ' Runs last in the Finally block, after the controls are enabled, the table layer is shown
        ' and the previous layer is active again.
        ObjReset()
        End Try
    End Sub

#End Region

End Class
