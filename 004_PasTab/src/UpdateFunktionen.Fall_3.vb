Imports SolidEdgeConstants
Imports SolidEdgeFramework
Imports SolidEdgeFrameworkSupport
Imports SolidEdgeDraft


Partial Public Class UpdateFunktionen


#Region "Funktionen"
    ''' <summary>
    ''' Removes all text boxes on layer "Passmaß". It then writes a header and one table row per
    ''' qualifying dimension at the configured position and form, and finally restores the UI and
    ''' layers.
    ''' </summary>
    Public Sub Fall_3()
        Try
        objToolBar.Enabled = False
        objTabControl.Enabled = False
        objButton.Enabled = False
        ProgressBar1.Value = 0

        ' The layer stays hidden while the table is rebuilt and is shown again at the end.
        objPassmaßLayer.Show = False
        If objPassmaßLayer.IsEmpty = False Then

            ' Alerts are off only while text boxes are deleted and are switched on again right
            ' after.
            objApp.DisplayAlerts = False
            ' Counts down because each Delete shifts the items after it, so counting up would skip
            ' the text box that follows a deleted one.
            For i As Integer = objTxtboxs.Count To 1 Step -1
                If objTxtboxs.Item(i).Layer = "Passmaß" Then
                    objTxtboxs.Item(i).Delete()
                End If
            Next
            objApp.DisplayAlerts = True

        End If

        Dim Zählvariable As Integer

        Dim tol1 As Double
        Dim bema As String

        Dim TextZeilenHöhe As Double
        Dim YAnfangKopf As Double
        Dim YEndeKopf As Double
        Dim YAnfangFussGroß As Double
        Dim YEndeFussGroß As Double
        Dim YAnfangFussKlein As Double
        Dim YEndeFussKlein As Double
        Dim X1 As Double
        Dim X2 As Double
        Dim X3 As Double
        Dim X4 As Double
        Dim X5 As Double
        Dim Y As Double
        Dim XRechts As Double
        Dim Toleranzen As String
        Dim Toleranzwert As String

        ' Read once after the old texts are removed. It is also the progress bar maximum, so Value
        ' = Zeile never exceeds it.
        Zählvariable = objVars.Count

        Try
            ' Each Reg value is tried as is first, then again with commas replaced by dots, so
            ' both decimal separators are accepted.
            TextZeilenHöhe = Double.Parse(Reg.GetHöhe, Globalization.NumberStyles.Float)
        Catch TextZeilenHöhesr As Exception
            TextZeilenHöhe = Double.Parse(Replace(Reg.GetHöhe, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            YAnfangKopf = Double.Parse(Reg.GetT1, Globalization.NumberStyles.Float)
        Catch YAnfangKopfsr As Exception
            YAnfangKopf = Double.Parse(Replace(Reg.GetT1, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            YEndeKopf = Double.Parse(Reg.GetT2, Globalization.NumberStyles.Float)
        Catch YEndeKopfsr As Exception
            YEndeKopf = Double.Parse(Replace(Reg.GetT2, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            YAnfangFussGroß = Double.Parse(Reg.GetT3, Globalization.NumberStyles.Float)
        Catch YAnfangFussGroßsr As Exception
            YAnfangFussGroß = Double.Parse(Replace(Reg.GetT3, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            YEndeFussGroß = Double.Parse(Reg.GetT4, Globalization.NumberStyles.Float)
        Catch YEndeFussGroßsr As Exception
            YEndeFussGroß = Double.Parse(Replace(Reg.GetT4, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            YAnfangFussKlein = Double.Parse(Reg.GetT5, Globalization.NumberStyles.Float)
        Catch YAnfangFussKleinsr As Exception
            YAnfangFussKlein = Double.Parse(Replace(Reg.GetT5, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            YEndeFussKlein = Double.Parse(Reg.GetT6, Globalization.NumberStyles.Float)
        Catch YEndeFussKleinsr As Exception
            YEndeFussKlein = Double.Parse(Replace(Reg.GetT6, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            X1 = Double.Parse(Reg.GetB1, Globalization.NumberStyles.Float)
        Catch X1sr As Exception
            X1 = Double.Parse(Replace(Reg.GetB1, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            X2 = Double.Parse(Reg.GetB2, Globalization.NumberStyles.Float)
        Catch X2sr As Exception
            X2 = Double.Parse(Replace(Reg.GetB2, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            X3 = Double.Parse(Reg.GetB3, Globalization.NumberStyles.Float)
        Catch X3sr As Exception
            X3 = Double.Parse(Replace(Reg.GetB3, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            X4 = Double.Parse(Reg.GetB4, Globalization.NumberStyles.Float)
        Catch X4sr As Exception
            X4 = Double.Parse(Replace(Reg.GetB4, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            X5 = Double.Parse(Reg.GetB5, Globalization.NumberStyles.Float)
        Catch X5sr As Exception
            X5 = Double.Parse(Replace(Reg.GetB5, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try

        ' The header is written once, before any rows, even if no dimension qualifies.
        KopfFußZeile.Kopfzeile(UOM, objSheetSetup, objTxtboxs, objTxtbox)

        ' Sets the start row. Position 1 begins one line above Yr and grows upward. Positions 2
        ' and 3 begin below the top sheet edge and grow downward. For any other value Y stays 0
        ' and the loop writes no rows.
        Select Case Reg.GetSelectPos
            Case 1
                KopfFußZeile.Yr = YAnfangKopf
                ' Xr is the left edge of every row in positions 1 and 2.
                KopfFußZeile.Xr = YEndeKopf
                Y = KopfFußZeile.Yr + TextZeilenHöhe
            Case 2
                KopfFußZeile.Yr = YEndeFussGroß
                KopfFußZeile.Xr = YAnfangFussGroß
                Y = (objSheetSetup.SheetHeight - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=YEndeFussGroß)) - TextZeilenHöhe
                Y = (objSheetSetup.SheetHeight - YEndeFussGroß) - (TextZeilenHöhe * 2)
            Case 3
                KopfFußZeile.Yr = YAnfangFussKlein
                KopfFußZeile.Xr = YEndeFussKlein
                Y = (objSheetSetup.SheetHeight - YAnfangFussKlein) - (TextZeilenHöhe * 2)
        End Select

        ProgressBar1.Maximum = Zählvariable

        objToolBar.Enabled = False
        objTabControl.Enabled = False
        objButton.Enabled = False

        For Zeile = 1 To Zählvariable
            ProgressBar1.Value = Zeile
            ' Only items whose type equals this value are used as dimensions. All other items only
            ' advance the progress bar.
            If objVars.Item(Zeile).type = 488188096 Then
                objDim = objVars.Item(Zeile)

                ' Only dimensions with this display type are written to the table.
                If objDim.DisplayType = CType(2, DimDispTypeConstants) Then

                    Dim bemestring As String

                    ' Turns the internal value into display text in the document's distance unit.
                    bema = UOM.FormatUnit(Index:=UnitTypeConstants.igUnitDistance, Dbus:=objDim.Value)
                    Dim zeichenbema As Integer
                    zeichenbema = Len(bema)
                    ' Drops the last two characters of the formatted value. The rest must still
                    ' convert to Double, because bema is added to tolerances as a number below.
                    bema = Left(bema, zeichenbema - 2)
                    bemestring = bema & " " & objDim.PrimaryToleranceSymbol
                    Dim ober As String
                    Dim unter As String
                    ober = objDim.PrimaryUpperTolerance
                    Dim bemabezug As Double

                    unter = objDim.PrimaryLowerTolerance
                    ' In VB an empty string also equals Nothing, so a blank tolerance is shown as
                    ' "-" as well.
                    If ober = Nothing Then ober = "-"
                    If unter = Nothing Then unter = "-"
                    ' Built before the tolerances are converted and re-signed, so the fit column
                    ' shows the tolerance text as it was read.
                    Toleranzen = ober & vbLf & unter
                    Try
                        ' If the text does not convert under the current culture, the retry
                        ' converts it again through Val with commas replaced by dots (an empty
                        ' tolerance gives 0).
                        objDim.PrimaryUpperTolerance = Double.Parse(objDim.PrimaryUpperTolerance, Globalization.NumberStyles.Float)
                    Catch toleranzensp1 As Exception
                        objDim.PrimaryUpperTolerance = Val(Replace(objDim.PrimaryUpperTolerance, ",", "."))
                    End Try
                    If objDim.PrimaryUpperTolerance < 0 Then
                        bemabezug = (bema - Math.Abs(CDbl(objDim.PrimaryUpperTolerance)))

                    Else
                        bemabezug = (bema + Math.Abs(CDbl(objDim.PrimaryUpperTolerance)))
                    End If

                    Try
                        objDim.PrimaryLowerTolerance = Double.Parse(objDim.PrimaryLowerTolerance, Globalization.NumberStyles.Float)
                    Catch toleranzensp2 As Exception
                        objDim.PrimaryLowerTolerance = Val(Replace(objDim.PrimaryLowerTolerance, ",", "."))
                    End Try
                    ' The write-back drops the plus of a positive lower deviation, as in an interference
                    ' fit, so it is put back and the value is added below.
                    If Left(unter, 1) = "+" Then objDim.PrimaryLowerTolerance = "+" & objDim.PrimaryLowerTolerance


                    Feld = objDim.PrimaryUpperTolerance
                    If Left(Feld, 1) = "+" Then   ' Zahl zum passmaß dazuzählen.
                        bemabezug = (bema + CDbl(objDim.PrimaryUpperTolerance))
                    End If
                    If Left(Feld, 1) = "-" Then
                        bemabezug = (bema + CDbl(objDim.PrimaryUpperTolerance))
                    End If
                    If Left(Feld, 1) = "0" Or Left(Feld, 1) = "1" Or Left(Feld, 1) = "2" Or Left(Feld, 1) = "3" Or Left(Feld, 1) = "4" Or Left(Feld, 1) = "5" Or Left(Feld, 1) = "6" Or Left(Feld, 1) = "7" Or Left(Feld, 1) = "8" Or Left(Feld, 1) = "9" Then
                        bemabezug = (bema + CDbl(objDim.PrimaryUpperTolerance))
                        Dim sgd As String
                        sgd = objDim.PrimaryUpperTolerance.ToString
                        ' This writes back to the dimension itself, so an unsigned upper tolerance
                        ' stays prefixed with "+" in the drawing after the run.
                        objDim.PrimaryUpperTolerance = "+" & objDim.PrimaryUpperTolerance
                    End If
                    Feld = objDim.PrimaryLowerTolerance
                    If Left(Feld, 1) = "+" Then   ' Zahl zum passmaß dazuzählen.
                        tol1 = (bema + CDbl(objDim.PrimaryLowerTolerance))
                    End If
                    If Left(Feld, 1) = "-" Then
                        tol1 = (bema + CDbl(objDim.PrimaryLowerTolerance))
                    End If

                    If Left(Feld, 1) = "0" Or Left(Feld, 1) = "1" Or Left(Feld, 1) = "2" Or Left(Feld, 1) = "3" Or Left(Feld, 1) = "4" Or Left(Feld, 1) = "5" Or Left(Feld, 1) = "6" Or Left(Feld, 1) = "7" Or Left(Feld, 1) = "8" Or Left(Feld, 1) = "9" Then
                        tol1 = (bema - CDbl(objDim.PrimaryLowerTolerance))
                        objDim.PrimaryLowerTolerance = "-" & objDim.PrimaryLowerTolerance
                    End If
                    ' Upper limit size on the first line and lower limit size on the second,
                    ' matching the two lines of Toleranzen.
                    Toleranzwert = bemabezug & vbLf & tol1

                    ' Each form writes its own set of columns from the left edge of the row, with
                    ' each column starting at the sum of the widths before it. Form 0 writes the
                    ' fit tolerances, 1 the limit sizes, 2 both, 3 tolerances plus upper and lower
                    ' limit in separate columns, and 4 only the limit columns. For any other form
                    ' nothing is written and Y does not move.
                    Select Case Reg.GetSelectPos
                        Case 1
                            Select Case Reg.GetForm
                                Case 0
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, Y, bemestring, X1)

                                    ' The column widths are configured as unit strings, so they
                                    ' are parsed into distances before they are added to
                                    ' positions.
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, Toleranzen, X2)
                                    ' Position 1 stacks rows upward, so each row is one line
                                    ' height above the one before.
                                    Y = Y + TextZeilenHöhe
                                Case 1
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, Y, bemestring, X1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, Toleranzwert, X5)
                                    Y = Y + TextZeilenHöhe
                                Case 2
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, Y, bemestring, X1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, Toleranzen, X2)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X2), Y, Toleranzwert, X5)
                                    Y = Y + TextZeilenHöhe
                                Case 3
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, Y, bemestring, X1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, Toleranzen, X2)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X2), Y, bemabezug, X3)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X2) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X3), Y, tol1, X4)
                                    Y = Y + TextZeilenHöhe
                                Case 4
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, Y, bemestring, X1)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, bemabezug, X3)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X3), Y, tol1, X4)
                                    Y = Y + TextZeilenHöhe
                            End Select
                        Case 2

                            Select Case Reg.GetForm
                                Case 0
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, Y, bemestring, X1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, Toleranzen, X2)
                                    ' Positions 2 and 3 stack rows downward from the start row.
                                    Y = Y - TextZeilenHöhe
                                Case 1
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, Y, bemestring, X1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, Toleranzwert, X5)
                                    Y = Y - TextZeilenHöhe
                                Case 2
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, Y, bemestring, X1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, Toleranzen, X2)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X2), Y, Toleranzwert, X5)
                                    Y = Y - TextZeilenHöhe
                                Case 3
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, Y, bemestring, X1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, Toleranzen, X2)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X2), Y, bemabezug, X3)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X2) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X3), Y, tol1, X4)
                                    Y = Y - TextZeilenHöhe
                                Case 4
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr, Y, bemestring, X1)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, bemabezug, X3)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, KopfFußZeile.Xr + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X3), Y, tol1, X4)
                                    Y = Y - TextZeilenHöhe
                            End Select
                        Case 3

                            Select Case Reg.GetForm
                                Case 0
                                    ' Position 3 is right-aligned: the row starts the summed
                                    ' column widths of the chosen form left of SheetWidth minus
                                    ' YEndeFussKlein. For example, 420 - 10 - 30 - 20 = 360. Each
                                    ' form subtracts exactly the columns it writes.
                                    XRechts = objSheetSetup.SheetWidth - YEndeFussKlein - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X2)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, XRechts, Y, bemestring, X1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, XRechts + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, Toleranzen, X2)
                                    Y = Y - TextZeilenHöhe
                                Case 1
                                    XRechts = objSheetSetup.SheetWidth - YEndeFussKlein - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X5)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, XRechts, Y, bemestring, X1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, XRechts + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, Toleranzwert, X5)
                                    Y = Y - TextZeilenHöhe
                                Case 2
                                    XRechts = objSheetSetup.SheetWidth - YEndeFussKlein - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X2) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X5)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, XRechts, Y, bemestring, X1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, XRechts + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, Toleranzen, X2)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, XRechts + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X2), Y, Toleranzwert, X5)
                                    Y = Y - TextZeilenHöhe
                                Case 3
                                    XRechts = objSheetSetup.SheetWidth - YEndeFussKlein - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X2) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X3) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X4)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, XRechts, Y, bemestring, X1)
                                    KopfFußZeile.TextHalbe(UOM, objSheetSetup, objTxtboxs, objTxtbox, XRechts + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, Toleranzen, X2)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, XRechts + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X2), Y, bemabezug, X3)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, XRechts + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X2) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X3), Y, tol1, X4)
                                    Y = Y - TextZeilenHöhe
                                Case 4
                                    XRechts = objSheetSetup.SheetWidth - YEndeFussKlein - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X3) - UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X4)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, XRechts, Y, bemestring, X1)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, XRechts + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1), Y, bemabezug, X3)
                                    KopfFußZeile.TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, XRechts + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X1) + UOM.ParseUnit(Index:=UnitTypeConstants.igUnitDistance, UnitString:=X3), Y, tol1, X4)
                                    Y = Y - TextZeilenHöhe
                            End Select
                    End Select
                End If
            End If
        Next Zeile

        Finally
        ' Resets the progress bar and enables the controls and alerts again once all rows are
        ' written, or when a setting or a row throws.
        ProgressBar1.Value = 0
        objToolBar.Enabled = True
        objTabControl.Enabled = True
        objButton.Enabled = True
        objApp.DisplayAlerts = True

        objPassmaßLayer.Show = True
        ' Makes objLayerOld the active layer again after the table is written.
        objLayerOld.Activate()
        ObjReset()
        End Try
    End Sub
#End Region

End Class
