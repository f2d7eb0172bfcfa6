''' <summary>
''' Draws a header row of labelled text boxes on a Solid Edge draft sheet. Kopfzeile reads six
''' position offsets (T1 to T6), five column widths (B1 to B5) and a row height (Höhe) from Reg. It
''' picks one of three corners with Reg.GetSelectPos and a column set with Reg.GetForm, writes each
''' column's start into the shared Xr and Yr, and calls TextNormal once per column, left to right.
''' TextNormal and TextHalbe each add one text box, read line width, font size and font from Reg on
''' every call, and shift the box by Höhe. TextBoxenPassmaßAbmaß draws a single Abmaß cell wherever
''' Xr and Yr already point, so it depends on an earlier placement.
''' </summary>
Module KopfFußZeile
    Public Sub Kopfzeile(UOM As SolidEdgeFramework.UnitsOfMeasure, objSheetSetup As SolidEdgeDraft.SheetSetup, objTxtboxs As SolidEdgeFrameworkSupport.TextBoxes, objTxtbox As SolidEdgeFrameworkSupport.TextBox)

        ' All six offsets are parsed on every call, whichever corner is selected, so a value that
        ' fails both parse attempts ends the sub before anything is drawn, even if its corner is
        ' not in use.
        Dim T1, T2, T3, T4, T5, T6 As Double
        ' If the stored value does not convert directly, commas are turned into dots and the
        ' conversion is retried; a failure in the retry is not caught and leaves this sub.
        Try
            ' NumberStyles.Float without a culture parses with the current culture and allows no
            ' group separators, so a value written with the other decimal mark fails here and only
            ' converts in the invariant-culture retry below.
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

        ' Which width goes with which label can be read from the TextNormal calls: B1 for Paßmaß,
        ' B2 for Abmaß, B3 for Höchstmaß, B4 for Mindestmaß and B5 for Grenzmaß.
        Dim B1, B2, B3, B4, B5 As Double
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

        ' Only corners 2 and 3 use this value, to lower Yr. TextNormal reads Reg.GetHöhe again for
        ' its own shift, so the two steps cancel only because both come from the same stored
        ' setting.
        Dim Höhe As Double
        Try
            Höhe = Double.Parse(Reg.GetHöhe, Globalization.NumberStyles.Float)
        Catch ex As Exception
            Höhe = Double.Parse(Replace(Reg.GetHöhe, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try

        ' Corner 1 places the row at (T2, T1); corner 2 measures X from T3 and Y down from the top
        ' edge by T4; corner 3 measures from the top-right by T6 and T5. Any other value draws
        ' nothing.
        Select Case Reg.GetSelectPos
            Case 1
                ' Column sets by form: 0 fit and deviation, 1 fit and limit, 2 fit, deviation and
                ' limit, 3 fit, deviation, maximum and minimum, 4 fit, maximum and minimum. Any
                ' other value draws nothing.
                Select Case Reg.GetForm
                    Case 0
                        ' The offsets T1 to T6 and Höhe go into Xr and Yr just as parsed, while
                        ' every width first goes through UOM.ParseUnit as a distance, so the two
                        ' kinds of values reach the sheet by different routes.
                        Xr = T2
                        ' Nothing is subtracted here, so after TextNormal shifts the box up by
                        ' Höhe it sits Höhe above T1, unlike corners 2 and 3, where the shift is
                        ' offset beforehand.
                        Yr = T1
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        ' Each column starts where the previous one ends, so the widths added here
                        ' must be those of the preceding columns in drawing order.
                        Xr = T2 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Abmaß ", B2)

                    ' Form 1 has no Abmaß column, so Grenzmaß starts right after Paßmaß at T2 plus
                    ' B1, and B5 is its width.
                    Case 1
                        Xr = T2
                        Yr = T1
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        Xr = T2 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Grenzmaß ", B5)

                    Case 2
                        Xr = T2
                        Yr = T1
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        Xr = T2 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Abmaß ", B2)

                        ' Example: with T2 at 0.020 and B1 and B2 parsing to 0.030 and 0.020,
                        ' Paßmaß starts at 0.020, Abmaß at 0.050 and Grenzmaß at 0.070.
                        Xr = T2 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1) + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B2)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Grenzmaß ", B5)


                    Case 3
                        Xr = T2
                        Yr = T1
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        Xr = T2 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Abmaß ", B2)

                        Xr = T2 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1) + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B2)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Höchstmaß ", B3)

                        ' Each start repeats the ParseUnit calls for every earlier column, so
                        ' changing a width or adding a column means editing every later line of
                        ' the same case, and the same line in the corner 2 branch.
                        Xr = T2 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1) + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B2) + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B3)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Mindestmaß ", B4)

                    ' Form 4 leaves out Abmaß, so Höchstmaß follows Paßmaß directly and Mindestmaß
                    ' is offset by B1 plus B3, not B2.
                    Case 4
                        Xr = T2
                        Yr = T1
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        Xr = T2 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Höchstmaß ", B3)

                        Xr = T2 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1) + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B3)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Mindestmaß ", B4)
                End Select


            ' Corner 2 uses the same left-to-right sums as corner 1, with X anchored at T3. Y is
            ' measured from SheetHeight, so the row follows the sheet's size and not a fixed
            ' coordinate.
            Case 2

                Select Case Reg.GetForm
                    Case 0
                        Xr = T3
                        ' Subtracting Höhe sets the row one header height lower, so its top edge
                        ' is T4 below the sheet's top.
                        Yr = objSheetSetup.SheetHeight - T4 - Höhe
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        ' The Y set above is reused unchanged for every column in the case, so all
                        ' cells of the row share one baseline.
                        Xr = T3 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Abmaß ", B2)

                    Case 1
                        Xr = T3
                        Yr = objSheetSetup.SheetHeight - T4 - Höhe
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        Xr = T3 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Grenzmaß ", B5)

                    Case 2
                        Xr = T3
                        Yr = objSheetSetup.SheetHeight - T4 - Höhe
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        Xr = T3 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Abmaß ", B2)

                        Xr = T3 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1) + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B2)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Grenzmaß ", B5)


                    Case 3
                        Xr = T3
                        Yr = objSheetSetup.SheetHeight - T4 - Höhe
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        Xr = T3 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Abmaß ", B2)

                        Xr = T3 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1) + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B2)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Höchstmaß ", B3)

                        Xr = T3 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1) + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B2) + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B3)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Mindestmaß ", B4)

                    Case 4
                        Xr = T3
                        Yr = objSheetSetup.SheetHeight - T4 - Höhe
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        Xr = T3 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Höchstmaß ", B3)

                        Xr = T3 + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1) + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B3)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Mindestmaß ", B4)
                End Select


            ' Corner 3 is anchored at the right edge, so each start is found by subtracting
            ' widths, not adding them. The cells are still drawn from left to right.
            Case 3

                Select Case Reg.GetForm
                    Case 0
                        ' Corner 3 is right-aligned: each column starts at SheetWidth − T6 minus
                        ' its own width and the widths of all columns to its right, so the last
                        ' column ends at SheetWidth − T6. Example: if SheetWidth − T6 is 0.410 and
                        ' B1, B2 parse to 0.030 and 0.020, Paßmaß starts at 0.360 and Abmaß at
                        ' 0.390.
                        Xr = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1) - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B2)
                        ' Y uses T5 with the same Höhe subtraction as corner 2, so TextNormal's
                        ' upward shift again brings the box back to an edge measured from the top
                        ' of the sheet.
                        Yr = objSheetSetup.SheetHeight - T5 - Höhe
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        Xr = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B2)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Abmaß ", B2)

                    Case 1
                        ' With only two columns, Grenzmaß ends at SheetWidth − T6 and Paßmaß
                        ' starts B1 plus B5 to the left of that point.
                        Xr = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1) - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B5)
                        Yr = objSheetSetup.SheetHeight - T5 - Höhe
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        Xr = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B5)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Grenzmaß ", B5)

                    Case 2
                        Xr = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1) - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B2) - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B5)
                        Yr = objSheetSetup.SheetHeight - T5 - Höhe
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        Xr = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B2) - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B5)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Abmaß ", B2)

                        Xr = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B5)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Grenzmaß ", B5)


                    Case 3
                        ' Example: with SheetWidth − T6 at 0.410 and B1 to B4 parsing to 0.030,
                        ' 0.020, 0.025 and 0.025, the cells start at 0.310, 0.340, 0.360 and
                        ' 0.385, and Mindestmaß ends at 0.410.
                        Xr = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1) - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B2) - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B3) - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B4)
                        Yr = objSheetSetup.SheetHeight - T5 - Höhe
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        Xr = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B2) - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B3) - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B4)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Abmaß ", B2)

                        Xr = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B3) - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B4)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Höchstmaß ", B3)

                        Xr = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B4)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Mindestmaß ", B4)

                    Case 4
                        ' For each column, the widths subtracted are its own and those of the
                        ' columns to its right in this form (here B1, B3 and B4). A width left out
                        ' of one line would make boxes overlap or leave a gap.
                        Xr = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B1) - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B3) - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B4)
                        Yr = objSheetSetup.SheetHeight - T5 - Höhe
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, "  Paßmaß   ", B1)

                        Xr = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B3) - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B4)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Höchstmaß ", B3)

                        Xr = objSheetSetup.SheetWidth - T6 - UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B4)
                        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Mindestmaß ", B4)
                End Select


        End Select

    End Sub

    ''' <summary>
    ''' Adds one header cell at (X, Y) with width B on layer "Passmaß". objTxtbox is passed ByVal,
    ''' so the new box is not handed back to the caller.
    ''' </summary>
    Sub TextNormal(UOM As SolidEdgeFramework.UnitsOfMeasure, objSheetSetup As SolidEdgeDraft.SheetSetup, objTxtboxs As SolidEdgeFrameworkSupport.TextBoxes, objTxtbox As SolidEdgeFrameworkSupport.TextBox, X As Double, Y As Double, Text As String, B As String)

        ' These settings are read again from Reg for every cell, with the same two-step parse as
        ' in Kopfzeile. A value that fails both attempts throws out of the first cell and ends
        ' Kopfzeile, and no later cells are drawn.
        Dim Höhe, Linienbreite, Schriftgrad As Double

        Try
            Höhe = Double.Parse(Reg.GetHöhe, Globalization.NumberStyles.Float)
        Catch ex As Exception
            Höhe = Double.Parse(Replace(Reg.GetHöhe, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            Linienbreite = Double.Parse(Reg.GetLinienbreite, Globalization.NumberStyles.Float)
        Catch ex As Exception
            Linienbreite = Double.Parse(Replace(Reg.GetLinienbreite, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            ' The stored font size is multiplied by 1000 before unit parsing; in the fallback the
            ' comma is replaced first, so "3,5" becomes 3500.
            Schriftgrad = Double.Parse(Reg.GetSchriftgrad, Globalization.NumberStyles.Float) * 1000
        Catch ex As Exception
            Schriftgrad = Double.Parse(Replace(Reg.GetSchriftgrad, ",", "."), Globalization.CultureInfo.InvariantCulture) * 1000
        End Try


        ' The box spans exactly one column width from X, and the header text is centered within
        ' that width.
        objTxtbox = objTxtboxs.AddByTwoPoints(X, Y, 0, X + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B), Y, 0)
        ' Every cell goes on the layer named Passmaß, which TextHalbe uses as well, so all header
        ' boxes from this module share one layer.
        objTxtbox.Layer = "Passmaß"
        objTxtbox.Text = Text
        objTxtbox.BorderLineStyle = "Continuous"
        ' The line width goes through ParseUnit just as the column width does, while Höhe, used in
        ' the Move below, does not.
        objTxtbox.BorderLineWidth = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Linienbreite)
        objTxtbox.BorderType = SolidEdgeFrameworkSupport.TextBorderTypeConstants.igNoBorder
        objTxtbox.Edit.TextSize = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Schriftgrad)
        objTxtbox.Edit.Font = Reg.GetSchriftart
        objTxtbox.Edit.HorizontalAlignment = SolidEdgeFrameworkSupport.TextHorizontalAlignmentConstants.igTextCenter
        ' The box height is set to the parsed font size, which makes the row as tall as the text.
        objTxtbox.Height = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Schriftgrad)
        ' Shifts the finished box by the stored Höhe in Y, as read above, without unit parsing. In
        ' corners 2 and 3 this adds back the Höhe subtracted when Yr was set.
        objTxtbox.Move(0, 0, 0, Höhe)

    End Sub

    ''' <summary>
    ''' Unlike TextNormal, the font size is used as stored, without the 1000 factor or unit parsing,
    ''' and the text is half that size. Example: a stored 0.005 gives a text size of 0.0025 in a box
    ''' 0.005 high.
    ''' </summary>
    Sub TextHalbe(UOM As SolidEdgeFramework.UnitsOfMeasure, objSheetSetup As SolidEdgeDraft.SheetSetup, objTxtboxs As SolidEdgeFrameworkSupport.TextBoxes, objTxtbox As SolidEdgeFrameworkSupport.TextBox, X As Double, Y As Double, Text As String, B As String)

        ' Same three settings and the same parse fallback as TextNormal. Here only Linienbreite
        ' and the width B go through ParseUnit, and Schriftgrad is kept as a plain parsed number.
        Dim Höhe, Linienbreite, Schriftgrad As Double

        Try
            Höhe = Double.Parse(Reg.GetHöhe, Globalization.NumberStyles.Float)
        Catch ex As Exception
            Höhe = Double.Parse(Replace(Reg.GetHöhe, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            Linienbreite = Double.Parse(Reg.GetLinienbreite, Globalization.NumberStyles.Float)
        Catch ex As Exception
            Linienbreite = Double.Parse(Replace(Reg.GetLinienbreite, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try
        Try
            Schriftgrad = Double.Parse(Reg.GetSchriftgrad, Globalization.NumberStyles.Float)
        Catch ex As Exception
            Schriftgrad = Double.Parse(Replace(Reg.GetSchriftgrad, ",", "."), Globalization.CultureInfo.InvariantCulture)
        End Try

        ' The geometry matches TextNormal: both points at Y, with the box spanning the parsed
        ' width B to the right of X. A row mixing both subs therefore keeps column edges aligned.
        objTxtbox = objTxtboxs.AddByTwoPoints(X, Y, 0, X + UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, B), Y, 0)
        objTxtbox.Layer = "Passmaß"
        objTxtbox.Text = Text
        objTxtbox.BorderLineStyle = "Continuous"
        objTxtbox.BorderLineWidth = UOM.ParseUnit(SolidEdgeConstants.UnitTypeConstants.igUnitDistance, Linienbreite)
        objTxtbox.BorderType = SolidEdgeFrameworkSupport.TextBorderTypeConstants.igNoBorder
        objTxtbox.Edit.TextSize = Schriftgrad / 2
        objTxtbox.Edit.Font = Reg.GetSchriftart
        objTxtbox.Edit.HorizontalAlignment = SolidEdgeFrameworkSupport.TextHorizontalAlignmentConstants.igTextCenter
        objTxtbox.Height = Schriftgrad
        ' The same upward shift by Höhe as in TextNormal, so a caller that lowers Y by Höhe first
        ' gets the same placement as in Kopfzeile's corners 2 and 3.
        objTxtbox.Move(0, 0, 0, Höhe)

    End Sub


    ''' <summary>
    ''' Places the Abmaß cell at the module-level Xr and Yr, so they must already hold the intended
    ''' position when this is called.
    ''' </summary>
    Public Sub TextBoxenPassmaßAbmaß(Xo As Double, Yo As Double, UOM As SolidEdgeFramework.UnitsOfMeasure, objSheetSetup As SolidEdgeDraft.SheetSetup, objTxtboxs As SolidEdgeFrameworkSupport.TextBoxes, objTxtbox As SolidEdgeFrameworkSupport.TextBox)

        ' The stored B2 text is passed straight through as the width, so it reaches ParseUnit
        ' without the comma-to-dot retry that Kopfzeile applies before it hands widths on.
        TextNormal(UOM, objSheetSetup, objTxtboxs, objTxtbox, Xr, Yr, " Abmaß ", Reg.GetB2)

    End Sub
    ''' <summary>
    ''' Shared by all subs in this module; every placement overwrites them, so their values are
    ''' those of the last cell positioned.
    ''' </summary>
    Public Xr, Yr As Double
End Module
