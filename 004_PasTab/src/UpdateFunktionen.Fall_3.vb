' Rebuilds a table of toleranced dimensions on the draft sheet and writes sign-normalized
' tolerance texts back into those dimensions. It first deletes the text boxes on the "Passmaß"
' layer, then reads a row height, offsets T1 to T6 and column widths B1 to B5 from Reg, and lets
' KopfFußZeile.Kopfzeile write the header. Next it walks objVars. For each matching dimension it
' builds the nominal text, a two-line tolerance text and the upper and lower limit sizes, and
' places them as cells through KopfFußZeile.TextNormal and TextHalbe. Reg.GetSelectPos chooses the
' anchor and the row direction, and Reg.GetForm chooses the columns. Controls, alerts and layers
' are restored in Finally, and because there is no Catch an exception still reaches the caller.
Imports SolidEdgeConstants
Imports SolidEdgeFramework
Imports SolidEdgeFrameworkSupport
Imports SolidEdgeDraft


Partial Public Class UpdateFunktionen


#Region "Fall 3"
    ''' <summary>
    ''' Uses objVars, objTxtboxs, objSheetSetup, UOM, objPassmaßLayer and objLayerOld without
    ''' checking them for Nothing, so all must be set before the call. It returns nothing: its
    ''' results are the added text boxes and the changed tolerance strings on each processed
    ''' dimension.
    ''' </summary>
    Public Sub Fall_3()
        Try
        ' While these are disabled, no other action can start from them during the run; only the
        ' Finally block enables them again.
        objToolBar.Enabled = False
        objTabControl.Enabled = False
        objButton.Enabled = False
        ProgressBar1.Value = 0

        ' The layer stays hidden while its contents are replaced, and the Finally block shows it
        ' again even after an exception.
        objPassmaßLayer.Show = False
        ' When the layer holds nothing, the pass over all text boxes is skipped entirely.
        If objPassmaßLayer.IsEmpty = False Then

            ' Alerts stay off during the deletions; if a Delete throws, the Finally block still
            ' turns them back on.
            objApp.DisplayAlerts = False
            ' Walks the 1-based collection from its last index down to 1, because each Delete
            ' shifts the later items down. Counting upward would skip the box after each deleted
            ' one and run past the shrinking Count.
            For i As Integer = objTxtboxs.Count To 1 Step -1
                ' Only boxes whose layer name is exactly "Passmaß" are removed, and boxes on every
                ' other layer are kept.
                If objTxtboxs.Item(i).Layer = "Passmaß" Then
                    objTxtboxs.Item(i).Delete()
                End If
            Next
            objApp.DisplayAlerts = True

        End If

        Dim VarCount As Integer

        Dim VarTolUn As Double
        Dim sd As String

        Dim TextZeilenHöhe As Double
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
        Dim y1 As Double
        Dim x1 As Double
        Dim sdim As String
        Dim sdimVar As String

        ' Read once; both the progress bar maximum and the row loop use this count, and with 0
        ' only the header is written.
        VarCount = objVars.Count

        ' Each setting is parsed first with the current culture and NumberStyles.Float, which
        ' allows no thousands separator. If that fails, commas become dots and the text is parsed
        ' invariantly. For example, "2,5" under a dot culture fails first, then becomes "2.5" and
        ' gives 2.5. If both attempts throw, the run ends through the Finally block.
        Try
            TextZeilenHöhe = Double.Parse(Reg.GetHöhe, Globalization.NumberStyles.Float)
        Catch ex As Exception
            TextZeilenHöhe = Double.Parse(Replace(Reg.GetHöhe, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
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

        ' Runs before the Select below assigns KopfFußZeile.Yr and Xr, so any use it makes of them
        ' sees the values they held before this step.
        KopfFußZeile.Kopfzeile(UOM, objSheetSetup, objTxtboxs, objTxtbox)

        ' Sets the start row. Position 1 begins one line above Yr and grows upward. Positions 2
        ' and 3 begin below the top sheet edge and grow downward. For any other value y1 stays 0
        ' and the loop writes no rows.
        Select Case Reg.GetSelectPos
            Case 1
                ' Yr and Xr are stored on KopfFußZeile; in this method only Xr is read again, as
                ' the left edge of every row at positions 1 and 2.
                KopfFußZeile.Yr = T1
                KopfFußZeile.Xr = T2
                ' Example: T1 = 10 and a row height of 5 give a first row at y1 = 15, and each
                ' later row adds another 5.
                y1 = KopfFußZeile.Yr + TextZeilenHöhe
            Case 2
                KopfFußZeile.Yr = T4
                KopfFußZeile.Xr = T3
                y1 = (objSheetSetup.SheetHeight - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=T4)) - TextZeilenHöhe
                ' y1 starts T4 plus two row heights below SheetHeight. Example: SheetHeight 297,
                ' T4 10 and row height 5 give 277, and later rows follow at 272, 267 and so on.
                y1 = (objSheetSetup.SheetHeight - T4) - (TextZeilenHöhe * 2)
            Case 3
                ' Xr receives T6, but rows at position 3 take their x from SheetWidth minus T6
                ' instead of from Xr.
                KopfFußZeile.Yr = T5
                KopfFußZeile.Xr = T6
                ' Works like position 2 with T5 as the offset from the top edge: SheetHeight 297,
                ' T5 20 and row height 5 give 267.
                y1 = (objSheetSetup.SheetHeight - T5) - (TextZeilenHöhe * 2)
        End Select

        ' Matches the 1-based loop below, so the last index fills the bar completely.
        ProgressBar1.Maximum = VarCount

        objToolBar.Enabled = False
        objTabControl.Enabled = False
        objButton.Enabled = False

        ' Items that fail either check below add no row and leave y1 unchanged, so the written
        ' rows stay contiguous with no gaps.
        For Zeile = 1 To VarCount
            ProgressBar1.Value = Zeile
            ' Only items whose type equals this value are assigned to objDim; every other item is
            ' skipped.
            If objVars.Item(Zeile).type = 488188096 Then
                objDim = objVars.Item(Zeile)

                ' Of those dimensions, only the ones whose DisplayType equals the constant
                ' converted from 2 become rows.
                If objDim.DisplayType = CType(2, DimDispTypeConstants) Then

                    Dim FeldText As String

                    ' sd holds the value formatted as a distance string by UOM.FormatUnit. It
                    ' serves as text in FeldText and, implicitly converted under the current
                    ' culture, as the number in the limit sums.
                    sd = UOM.FormatUnit(Index:=UnitTypeConstants.igUnitDistance, Dbus:=objDim.Value)
                    Dim c As Integer
                    ' A formatted string shorter than two characters makes c - 2 negative, and
                    ' Left then raises ArgumentException, which ends the run through Finally.
                    c = Len(sd)
                    ' Drops the last two characters of the formatted value. The rest must still
                    ' convert to Double, because sd is added to tolerances as a number below.
                    sd = Left(sd, c - 2)
                    ' First column text: the trimmed nominal value, a space, then the tolerance
                    ' symbol.
                    FeldText = sd & " " & objDim.PrimaryToleranceSymbol
                    Dim sup As String
                    Dim sdown As String
                    sup = objDim.PrimaryUpperTolerance
                    Dim VarTol As Double

                    sdown = objDim.PrimaryLowerTolerance
                    ' VB compares a string to Nothing as to the empty string, so both an empty and
                    ' a missing deviation are shown as "-".
                    If sup = Nothing Then sup = "-"
                    If sdown = Nothing Then sdown = "-"
                    ' Built from the deviations as they were read, before they are rewritten
                    ' below, so the table shows the dimension's original texts.
                    sdim = sup & vbLf & sdown
                    Try
                        ' If the text does not convert under the current culture, the retry
                        ' converts it again through Val with commas replaced by dots (an empty
                        ' tolerance gives 0).
                        objDim.PrimaryUpperTolerance = Double.Parse(objDim.PrimaryUpperTolerance, Globalization.NumberStyles.Float)
                    Catch ex As Exception
                        objDim.PrimaryUpperTolerance = Val(Replace(objDim.PrimaryUpperTolerance, ",", "."))
                    End Try
                    ' The string property is compared as a number, and both branches come to sd
                    ' plus the signed upper deviation. For example, sd 20 with upper -0.02 gives
                    ' 19.98, and with 0.021 gives 20.021. The sign checks below replace this value
                    ' whenever the first character is a sign or a digit.
                    If objDim.PrimaryUpperTolerance < 0 Then
                        VarTol = (sd - Math.Abs(CDbl(objDim.PrimaryUpperTolerance)))

                    Else
                        VarTol = (sd + Math.Abs(CDbl(objDim.PrimaryUpperTolerance)))
                    End If

                    Try
                        objDim.PrimaryLowerTolerance = Double.Parse(objDim.PrimaryLowerTolerance, Globalization.NumberStyles.Float)
                    Catch ex As Exception
                        objDim.PrimaryLowerTolerance = Val(Replace(objDim.PrimaryLowerTolerance, ",", "."))
                    End Try
                    ' The write-back drops the plus of a positive lower deviation, as in an interference
                    ' fit, so it is put back and the value is added below.
                    If Left(sdown, 1) = "+" Then objDim.PrimaryLowerTolerance = "+" & objDim.PrimaryLowerTolerance


                    ' Feld holds the upper deviation as rewritten by the parse. A leading plus, a
                    ' leading minus or a leading digit each lead to sd plus the signed deviation.
                    Feld = objDim.PrimaryUpperTolerance
                    If Left(Feld, 1) = "+" Then   ' Zahl zum passmaß dazuzählen.
                        VarTol = (sd + CDbl(objDim.PrimaryUpperTolerance))
                    End If
                    If Left(Feld, 1) = "-" Then
                        VarTol = (sd + CDbl(objDim.PrimaryUpperTolerance))
                    End If
                    ' An unsigned upper deviation also gets "+" written back. Example: sd 20 with
                    ' "0.021" gives VarTol 20.021, and the dimension's upper deviation becomes
                    ' "+0.021".
                    If Left(Feld, 1) = "0" Or Left(Feld, 1) = "1" Or Left(Feld, 1) = "2" Or Left(Feld, 1) = "3" Or Left(Feld, 1) = "4" Or Left(Feld, 1) = "5" Or Left(Feld, 1) = "6" Or Left(Feld, 1) = "7" Or Left(Feld, 1) = "8" Or Left(Feld, 1) = "9" Then
                        VarTol = (sd + CDbl(objDim.PrimaryUpperTolerance))
                        objDim.PrimaryUpperTolerance = "+" & objDim.PrimaryUpperTolerance
                    End If
                    ' The lower deviation is added with its sign, but an unsigned value is taken
                    ' as lying below nominal. VarTolUn is declared before the loop and has no
                    ' fallback, so if no branch matches it keeps the previous row's value, or 0 on
                    ' the first row.
                    Feld = objDim.PrimaryLowerTolerance
                    If Left(Feld, 1) = "+" Then   ' Zahl zum passmaß dazuzählen.
                        VarTolUn = (sd + CDbl(objDim.PrimaryLowerTolerance))
                    End If
                    If Left(Feld, 1) = "-" Then
                        VarTolUn = (sd + CDbl(objDim.PrimaryLowerTolerance))
                    End If

                    If Left(Feld, 1) = "0" Or Left(Feld, 1) = "1" Or Left(Feld, 1) = "2" Or Left(Feld, 1) = "3" Or Left(Feld, 1) = "4" Or Left(Feld, 1) = "5" Or Left(Feld, 1) = "6" Or Left(Feld, 1) = "7" Or Left(Feld, 1) = "8" Or Left(Feld, 1) = "9" Then
                        ' Example: sd 20 with lower "0.013" gives 19.987, and the text is
                        ' rewritten as "-0.013". A lower "-0.013" already gave 19.987 above, and
                        ' "+0.013" gives 20.013.
                        VarTolUn = (sd - CDbl(objDim.PrimaryLowerTolerance))
                        objDim.PrimaryLowerTolerance = "-" & objDim.PrimaryLowerTolerance
                    End If
                    ' Upper limit size on the first line and lower limit size on the second,
                    ' matching the two lines of sdim.
                    sdimVar = VarTol & vbLf & VarTolUn

                    ' Each form writes its own set of columns from the left edge of the row, with
                    ' each column starting at the sum of the widths before it. Form 0 writes the
                    ' fit tolerances, 1 the limit sizes, 2 both, 3 tolerances plus upper and lower
                    ' limit in separate columns, and 4 only the limit columns. For any other form
                    ' nothing is written and y1 does not move.
                    Select Case Reg.GetSelectPos
                        Case 1
                            ' Position 1 places every row at Xr and moves upward by one row height
                            ' per written dimension.
                            Select Case Reg.GetForm
                                Case 0
                                    ' The last argument gets the raw B value, while the x offsets
                                    ' of later columns pass that same value through UOM.ParseUnit.
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, B1)

                                    ' The second column starts B1 right of Xr, and the two-line
                                    ' tolerance text goes to TextHalbe with width B2.
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, sdim, B2)
                                    y1 = y1 + TextZeilenHöhe
                                Case 1
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, B1)
                                    ' Form 1 puts the two-line limit sizes where form 0 puts the
                                    ' tolerances, at Xr plus B1, but with width B5.
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, sdimVar, B5)
                                    y1 = y1 + TextZeilenHöhe
                                Case 2
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, B1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, sdim, B2)
                                    ' The third column starts at B1 plus B2, so form 2 is form 0
                                    ' with the B5 limit column appended.
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B2), y1, sdimVar, B5)
                                    y1 = y1 + TextZeilenHöhe
                                Case 3
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, B1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, sdim, B2)
                                    ' VarTol and VarTolUn each get a single-line column of widths
                                    ' B3 and B4, and each column starts after the sum of all
                                    ' widths before it.
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B2), y1, VarTol, B3)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B2) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B3), y1, VarTolUn, B4)
                                    y1 = y1 + TextZeilenHöhe
                                Case 4
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, B1)
                                    ' Form 4 leaves out the B2 tolerance column, so VarTol starts
                                    ' right after B1 and VarTolUn starts after B1 plus B3.
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, VarTol, B3)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B3), y1, VarTolUn, B4)
                                    y1 = y1 + TextZeilenHöhe
                            End Select
                        ' Uses the same columns and x offsets as position 1; only the row step is
                        ' negative, downward from the start two row heights below T4.
                        Case 2

                            Select Case Reg.GetForm
                                Case 0
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, B1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, sdim, B2)
                                    y1 = y1 - TextZeilenHöhe
                                Case 1
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, B1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, sdimVar, B5)
                                    y1 = y1 - TextZeilenHöhe
                                Case 2
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, B1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, sdim, B2)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B2), y1, sdimVar, B5)
                                    y1 = y1 - TextZeilenHöhe
                                Case 3
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, B1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, sdim, B2)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B2), y1, VarTol, B3)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B2) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B3), y1, VarTolUn, B4)
                                    y1 = y1 - TextZeilenHöhe
                                Case 4
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, y1, FeldText, B1)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, VarTol, B3)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B3), y1, VarTolUn, B4)
                                    y1 = y1 - TextZeilenHöhe
                            End Select
                        ' Position 3 computes x1 for every row from the chosen form's total width,
                        ' instead of using Xr.
                        Case 3

                            Select Case Reg.GetForm
                                Case 0
                                    ' Position 3 is right-aligned: the row starts the summed
                                    ' column widths of the chosen form left of SheetWidth minus
                                    ' T6. For example, 420 - 10 - 30 - 20 = 360. Each
                                    ' form subtracts exactly the columns it writes.
                                    x1 = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B2)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, x1, y1, FeldText, B1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, sdim, B2)
                                    y1 = y1 - TextZeilenHöhe
                                Case 1
                                    ' Form 1 writes only the B1 and B5 columns, so only those two
                                    ' widths are subtracted.
                                    x1 = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B5)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, x1, y1, FeldText, B1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, sdimVar, B5)
                                    y1 = y1 - TextZeilenHöhe
                                Case 2
                                    ' Form 2 spans B1, B2 and B5. Example: 420 - 10 - 30 - 20 - 25
                                    ' puts the row start at 335.
                                    x1 = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B2) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B5)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, x1, y1, FeldText, B1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, sdim, B2)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B2), y1, sdimVar, B5)
                                    y1 = y1 - TextZeilenHöhe
                                Case 3
                                    ' Form 3 spans B1 to B4, and B5 plays no part in this form.
                                    x1 = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B2) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B3) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B4)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, x1, y1, FeldText, B1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, sdim, B2)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B2), y1, VarTol, B3)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B2) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B3), y1, VarTolUn, B4)
                                    y1 = y1 - TextZeilenHöhe
                                Case 4
                                    ' Form 4 spans B1, B3 and B4, skipping B2 just as its columns
                                    ' do.
                                    x1 = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B3) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B4)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, x1, y1, FeldText, B1)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1), y1, VarTol, B3)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, x1 + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=B3), y1, VarTolUn, B4)
                                    y1 = y1 - TextZeilenHöhe
                            End Select
                    End Select
                End If
            End If
        Next Zeile

        Finally
        ' Resets the progress bar and enables the controls and alerts again once all rows are
        ' written, or when a setting or a row throws.
        ProgressBar1.Value = 0
        ' Re-enabled on every exit, also when no row was written because the position or form
        ' matched no case.
        objToolBar.Enabled = True
        objTabControl.Enabled = True
        objButton.Enabled = True
        ' Alerts are set again here because the deletion pass may have thrown while they were
        ' still off.
        objApp.DisplayAlerts = True

        ' Shown again on every exit, including runs stopped by an exception.
        objPassmaßLayer.Show = True
        ' Reactivates the layer held in objLayerOld, whether the run completed or failed.
        objLayerOld.Activate()
        ' Called last, after the controls, alerts and layers have been restored.
        ObjReset()
        End Try
    End Sub
#End Region

End Class
