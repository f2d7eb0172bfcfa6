' Normalises the tolerance texts of Solid Edge dimensions held in a variable list, then shows each
' listed entry in a list view with its value, tolerances and a computed size. The caller must
' first assign objVars and all the public controls, since both methods use them without checks.
' TestDimTol_Threading rewrites the tolerances in two passes over the list and then calls AddVar.
' AddVar rebuilds the list view from the values as they now stand and resets the toolbar and
' option buttons. Option Compare Text makes every string = and > test here case-insensitive and
' culture-aware.
Option Compare Text
Option Explicit On

Public Class UpdateFunktionen
    ''' <summary>
    ''' Items are read 1-based, from 1 to Count. Entries whose type equals 1984425411 are skipped by
    ''' both methods, so they are neither rewritten nor shown.
    ''' </summary>
    Public objVars As SolidEdgeFramework.VariableList
    ''' <summary>
    ''' AddVar clears and refills this list and shows the wait cursor on it while rows are added.
    ''' </summary>
    Public ListViewEx1 As ListViewEx.ListViewEx
    ''' <summary>
    ''' AddVar hides this button once the list is built.
    ''' </summary>
    Public Button As System.Windows.Forms.Button
    ''' <summary>
    ''' Visible only while AddVar fills the list; its Maximum is set to the item count.
    ''' </summary>
    Public ProgressBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' AddVar adds the Text of each checked one of these as the last column of a row, and
    ''' re-enables all three once the list is built.
    ''' </summary>
    Public RadioButton1, RadioButton2, RadioButton3 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' After AddVar, button 2 is left disabled and the other five are enabled.
    ''' </summary>
    Public ToolBarButton2, ToolBarButton4, ToolBarButton5, ToolBarButton6, ToolBarButton7, _
           ToolBarButton9 As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' Set during the first pass of TestDimTol_Threading to each matching list item in turn, so
    ''' afterwards it holds the last one handled. Each such item is assigned to it as a Dimension.
    ''' </summary>
    Public objDim As SolidEdgeFrameworkSupport.Dimension
    ''' <summary>
    ''' Loop counter of AddVar; TestDimTol_Threading declares its own local x that hides this field.
    ''' </summary>
    Dim x As Integer
    ''' <summary>
    ''' Rewrites the tolerance texts of the list in two passes, then refreshes the view through
    ''' AddVar. Order matters: the second pass works on the text left by the first, and the view is
    ''' built only from the final text.
    ''' </summary>
    Public Sub TestDimTol_Threading()
        Dim test As String
        Dim lenge As Integer
        Dim q As Double
        Dim x As Integer
        ' First pass, over DisplayType 2 items only: each tolerance is turned into a number and
        ' then given an explicit sign.
        For x = 1 To objVars.Count
            ' AddVar excludes the same type value, so skipped entries are the same for rewriting
            ' and for display.
            If objVars.Item(x).type <> 1984425411 Then
                If objVars.Item(x).DisplayType = CType(2, SolidEdgeFrameworkSupport.DimDispTypeConstants) Then
                    objDim = objVars.Item(x)
                    Try
                        ' The tolerance is written back as a number. Text that is no number under
                        ' the current culture (no group marks taken) is read by Val with its commas
                        ' turned into dots, so either decimal separator reads as one and an empty
                        ' tolerance reads as 0.
                        objDim.PrimaryUpperTolerance = Double.Parse(objDim.PrimaryUpperTolerance, Globalization.NumberStyles.Float)
                    Catch ex As Exception
                        ' Val reads up to the first character it cannot take, so "0.05mm" gives
                        ' 0.05 and text with no leading number gives 0.
                        objDim.PrimaryUpperTolerance = Val(Replace(objDim.PrimaryUpperTolerance, ",", "."))
                    End Try
                    ' The lower tolerance gets the same round trip through a number.
                    Try
                        objDim.PrimaryLowerTolerance = Double.Parse(objDim.PrimaryLowerTolerance, Globalization.NumberStyles.Float)
                    Catch ex As Exception
                        objDim.PrimaryLowerTolerance = Val(Replace(objDim.PrimaryLowerTolerance, ",", "."))
                    End Try

                    ' The value is read back after the numeric write, and a sign is added only
                    ' when it begins with a digit, that is, carries none. Example: an upper 0.1
                    ' gets "+" in front. A lower 0.02 gets "-" in front, while a lower -0.02
                    ' already starts with "-" and is left alone.
                    test = objDim.PrimaryUpperTolerance
                    If Left(test, 1) = "0" Or Left(test, 1) = "1" Or Left(test, 1) = "2" Or Left(test, 1) = "3" Or Left(test, 1) = "4" Or Left(test, 1) = "5" Or Left(test, 1) = "6" Or Left(test, 1) = "7" Or Left(test, 1) = "8" Or Left(test, 1) = "9" Then
                        objDim.PrimaryUpperTolerance = "+" + objDim.PrimaryUpperTolerance
                    End If

                    ' Any unsigned lower tolerance is made negative here, so a positive lower
                    ' limit does not come out of this pass unsigned.
                    test = objDim.PrimaryLowerTolerance
                    If Left(test, 1) = "0" Or Left(test, 1) = "1" Or Left(test, 1) = "2" Or Left(test, 1) = "3" Or Left(test, 1) = "4" Or Left(test, 1) = "5" Or Left(test, 1) = "6" Or Left(test, 1) = "7" Or Left(test, 1) = "8" Or Left(test, 1) = "9" Then
                        objDim.PrimaryLowerTolerance = "-" + objDim.PrimaryLowerTolerance
                    End If
                End If
            End If
        Next x

        ' Second pass: replaces empty or stray tolerance texts with a zero placeholder, trims
        ' leading spaces and puts a missing zero before the decimal separator. Each rule reads the
        ' property afresh, so a later rule sees what an earlier one wrote.
        For x = 1 To objVars.Count
            If objVars.Item(x).type <> 1984425411 Then
                ' The second pass also covers DisplayType 9, which the first pass does not touch.
                ' Type 9 tolerances get the placeholder and prefix rules below, but no number round
                ' trip and no added sign.
                If objVars.Item(x).DisplayType = CType(2, SolidEdgeFrameworkSupport.DimDispTypeConstants) Or _
                objVars.Item(x).DisplayType = CType(9, SolidEdgeFrameworkSupport.DimDispTypeConstants) Then
                    Try
                        ' Parsing "0,000" serves only as a probe of the current culture. If it
                        ' throws, the Catch branch writes the same placeholder with a dot instead
                        ' of a comma. The same probe recurs before every rule below.
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        ' An empty upper tolerance becomes "+0,000" when the probe parse succeeds
                        ' and "+0.000" otherwise. The lower side below gets the same with "-".
                        If objVars.Item(x).PrimaryUpperTolerance = "" Then objVars.Item(x).PrimaryUpperTolerance = "+0,000"
                    Catch ex As Exception
                        If objVars.Item(x).PrimaryUpperTolerance = "" Then objVars.Item(x).PrimaryUpperTolerance = "+0.000"
                    End Try

                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If objVars.Item(x).PrimaryLowerTolerance = "" Then objVars.Item(x).PrimaryLowerTolerance = "-0,000"
                    Catch ex As Exception
                        If objVars.Item(x).PrimaryLowerTolerance = "" Then objVars.Item(x).PrimaryLowerTolerance = "-0.000"
                    End Try

                    ' A lone comma, dot or semicolon is treated like an empty tolerance and gets
                    ' the same placeholder; the pairs "..", ",," and ";;" follow below. Only these
                    ' exact texts match, so a mix such as ",." is left as it is.
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If objVars.Item(x).PrimaryUpperTolerance = "," Then objVars.Item(x).PrimaryUpperTolerance = "+0,000"
                    Catch ex As Exception
                        If objVars.Item(x).PrimaryUpperTolerance = "," Then objVars.Item(x).PrimaryUpperTolerance = "+0.000"
                    End Try

                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If objVars.Item(x).PrimaryLowerTolerance = "," Then objVars.Item(x).PrimaryLowerTolerance = "-0,000"
                    Catch ex As Exception
                        If objVars.Item(x).PrimaryLowerTolerance = "," Then objVars.Item(x).PrimaryLowerTolerance = "-0.000"
                    End Try

                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If objVars.Item(x).PrimaryUpperTolerance = "." Then objVars.Item(x).PrimaryUpperTolerance = "+0,000"
                    Catch ex As Exception
                        If objVars.Item(x).PrimaryUpperTolerance = "." Then objVars.Item(x).PrimaryUpperTolerance = "+0.000"
                    End Try

                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If objVars.Item(x).PrimaryLowerTolerance = "." Then objVars.Item(x).PrimaryLowerTolerance = "-0,000"
                    Catch ex As Exception
                        If objVars.Item(x).PrimaryLowerTolerance = "." Then objVars.Item(x).PrimaryLowerTolerance = "-0.000"
                    End Try

                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If objVars.Item(x).PrimaryUpperTolerance = ";" Then objVars.Item(x).PrimaryUpperTolerance = "+0,000"
                    Catch ex As Exception
                        If objVars.Item(x).PrimaryUpperTolerance = ";" Then objVars.Item(x).PrimaryUpperTolerance = "+0.000"
                    End Try

                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If objVars.Item(x).PrimaryLowerTolerance = ";" Then objVars.Item(x).PrimaryLowerTolerance = "-0,000"
                    Catch ex As Exception
                        If objVars.Item(x).PrimaryLowerTolerance = ";" Then objVars.Item(x).PrimaryLowerTolerance = "-0.000"
                    End Try

                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If objVars.Item(x).PrimaryUpperTolerance = ".." Then objVars.Item(x).PrimaryUpperTolerance = "+0,000"
                    Catch ex As Exception
                        If objVars.Item(x).PrimaryUpperTolerance = ".." Then objVars.Item(x).PrimaryUpperTolerance = "+0.000"
                    End Try

                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If objVars.Item(x).PrimaryLowerTolerance = ".." Then objVars.Item(x).PrimaryLowerTolerance = "-0,000"
                    Catch ex As Exception
                        If objVars.Item(x).PrimaryLowerTolerance = ".." Then objVars.Item(x).PrimaryLowerTolerance = "-0.000"
                    End Try

                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If objVars.Item(x).PrimaryUpperTolerance = ",," Then objVars.Item(x).PrimaryUpperTolerance = "+0,000"
                    Catch ex As Exception
                        If objVars.Item(x).PrimaryUpperTolerance = ",," Then objVars.Item(x).PrimaryUpperTolerance = "+0.000"
                    End Try

                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If objVars.Item(x).PrimaryLowerTolerance = ",," Then objVars.Item(x).PrimaryLowerTolerance = "-0,000"
                    Catch ex As Exception
                        If objVars.Item(x).PrimaryLowerTolerance = ",," Then objVars.Item(x).PrimaryLowerTolerance = "-0.000"
                    End Try

                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If objVars.Item(x).PrimaryUpperTolerance = ";;" Then objVars.Item(x).PrimaryUpperTolerance = "+0,000"
                    Catch ex As Exception
                        If objVars.Item(x).PrimaryUpperTolerance = ";;" Then objVars.Item(x).PrimaryUpperTolerance = "+0.000"
                    End Try

                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If objVars.Item(x).PrimaryLowerTolerance = ";;" Then objVars.Item(x).PrimaryLowerTolerance = "-0,000"
                    Catch ex As Exception
                        If objVars.Item(x).PrimaryLowerTolerance = ";;" Then objVars.Item(x).PrimaryLowerTolerance = "-0.000"
                    End Try

                    ' From here the Try and Catch branches run the same steps unless noted, and
                    ' the probe only picks the branch. test is read once here for the upper
                    ' one-space rule.
                    test = objVars.Item(x).PrimaryUpperTolerance

                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        ' One leading space is dropped by keeping the rightmost Len-1 characters:
                        ' " +0,1" becomes "+0,1".
                        If Left(test, 1) = " " Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryUpperTolerance = test
                        End If
                    Catch ex As Exception
                        If Left(test, 1) = " " Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryUpperTolerance = test
                        End If
                    End Try

                    ' The lower tolerance is read afresh here, so it reflects the placeholder
                    ' rules above.
                    test = objVars.Item(x).PrimaryLowerTolerance
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 1) = " " Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryLowerTolerance = test
                        End If
                    Catch ex As Exception
                        If Left(test, 1) = " " Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryLowerTolerance = test
                        End If
                    End Try

                    ' The two-space rule acts on the result of the one-space rule. Three leading
                    ' spaces are therefore all removed ("   0,1" to "  0,1" to "0,1"). Two leading
                    ' spaces leave one behind, because " 0,1" does not start with two spaces.
                    test = objVars.Item(x).PrimaryUpperTolerance
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 2) = "  " Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryUpperTolerance = test
                        End If
                    Catch ex As Exception
                        If Left(test, 2) = "  " Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryUpperTolerance = test
                        End If
                    End Try

                    test = objVars.Item(x).PrimaryLowerTolerance
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 2) = "  " Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryLowerTolerance = test
                        End If
                    Catch ex As Exception
                        If Left(test, 2) = "  " Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryLowerTolerance = test
                        End If
                    End Try

                    ' A sign followed directly by a comma gets a zero put in: "+,05" drops the
                    ' "+", leaving ",05", and is written back as "+0,05". The leading spaces were
                    ' already removed, so " +,05" is caught too.
                    test = objVars.Item(x).PrimaryUpperTolerance
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 2) = "+," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryUpperTolerance = "+0" + test
                        End If
                    Catch ex As Exception
                        If Left(test, 2) = "+," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryUpperTolerance = "+0" + test
                        End If
                    End Try

                    ' The lower tolerance gets the same "+," rule, so a lower "+,05" becomes
                    ' "+0,05" and keeps its plus sign.
                    test = objVars.Item(x).PrimaryLowerTolerance
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 2) = "+," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryLowerTolerance = "+0" + test
                        End If
                    Catch ex As Exception
                        If Left(test, 2) = "+," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryLowerTolerance = "+0" + test
                        End If
                    End Try

                    ' "-,05" likewise becomes "-0,05", on the upper and the lower side.
                    test = objVars.Item(x).PrimaryUpperTolerance
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 2) = "-," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryUpperTolerance = "-0" + test
                        End If
                    Catch ex As Exception
                        If Left(test, 2) = "-," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryUpperTolerance = "-0" + test
                        End If
                    End Try

                    test = objVars.Item(x).PrimaryLowerTolerance
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 2) = "-," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryLowerTolerance = "-0" + test
                        End If
                    Catch ex As Exception
                        If Left(test, 2) = "-," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryLowerTolerance = "-0" + test
                        End If
                    End Try

                    ' Doubled signs before a comma are collapsed: "--,05" keeps its last Len-2
                    ' characters, ",05", and becomes "-0,05". The single-sign rules above do not
                    ' match these texts, since their first two characters are "--" or "++".
                    test = objVars.Item(x).PrimaryUpperTolerance
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 3) = "--," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryUpperTolerance = "-0" + test
                        End If
                    Catch ex As Exception
                        If Left(test, 3) = "--," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryUpperTolerance = "-0" + test
                        End If
                    End Try

                    test = objVars.Item(x).PrimaryLowerTolerance
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 3) = "--," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryLowerTolerance = "-0" + test
                        End If
                    Catch ex As Exception
                        If Left(test, 3) = "--," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryLowerTolerance = "-0" + test
                        End If
                    End Try

                    ' "++,05" becomes "+0,05" in the same way.
                    test = objVars.Item(x).PrimaryUpperTolerance
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 3) = "++," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryUpperTolerance = "+0" + test
                        End If
                    Catch ex As Exception
                        If Left(test, 3) = "++," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryUpperTolerance = "+0" + test
                        End If
                    End Try

                    test = objVars.Item(x).PrimaryLowerTolerance
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 3) = "++," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryLowerTolerance = "+0" + test
                        End If
                    Catch ex As Exception
                        If Left(test, 3) = "++," Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryLowerTolerance = "+0" + test
                        End If
                    End Try

                    ' A sign followed by a dot is handled differently in each branch. In the Try
                    ' branch both the sign and the dot are dropped and a comma takes the dot's
                    ' place: "+.05" keeps "05" and becomes "+0,05". In the Catch branch only the
                    ' sign is dropped: "+.05" keeps ".05" and becomes "+0.05".
                    test = objVars.Item(x).PrimaryUpperTolerance
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 2) = "+." Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryUpperTolerance = "+0," + test
                        End If
                    Catch ex As Exception
                        If Left(test, 2) = "+." Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryUpperTolerance = "+0" + test
                        End If
                    End Try

                    test = objVars.Item(x).PrimaryLowerTolerance

                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 2) = "+." Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryLowerTolerance = "+0," + test
                        End If
                    Catch ex As Exception
                        If Left(test, 2) = "+." Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryLowerTolerance = "+0" + test
                        End If
                    End Try

                    ' "-.05" becomes "-0,05" or "-0.05" by the same split between the branches.
                    test = objVars.Item(x).PrimaryUpperTolerance
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 2) = "-." Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryUpperTolerance = "-0," + test
                        End If
                    Catch ex As Exception
                        If Left(test, 2) = "-." Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryUpperTolerance = "-0" + test
                        End If
                    End Try

                    test = objVars.Item(x).PrimaryLowerTolerance
                    Try
                        q = Double.Parse("0,000", Globalization.NumberStyles.Float)
                        If Left(test, 2) = "-." Then
                            lenge = Len(test)
                            test = Right(test, lenge - 2)
                            objVars.Item(x).PrimaryLowerTolerance = "-0," + test
                        End If
                    Catch ex As Exception
                        If Left(test, 2) = "-." Then
                            lenge = Len(test)
                            test = Right(test, lenge - 1)
                            objVars.Item(x).PrimaryLowerTolerance = "-0" + test
                        End If
                    End Try

                End If
            End If
        Next x

        ' The list view is rebuilt only after both passes, so it shows the rewritten tolerances.
        AddVar()

    End Sub

    ''' <summary>
    ''' Rebuilds the list view from objVars, one row for each item not skipped by its type, with a
    ''' progress bar while doing so. Columns by index are: 0 empty, 1 table name, 2 value times
    ''' 1000, 3 tolerance symbol, 4 upper, 5 lower, 6 computed size, then the checked option's text.
    ''' It ends by restoring the cursor and switching the toolbar and option buttons to their
    ''' after-load state.
    ''' </summary>
    Public Sub AddVar()
        Dim lvwListItemNeu As System.Windows.Forms.ListViewItem
        Dim trenn As String
        Dim o, u As String

        ' Clearing first makes a repeated call replace the rows rather than append to them.
        ListViewEx1.Items.Clear()
        ListViewEx1.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' With an empty list the loop is skipped entirely, yet the cursor and button states below
        ' are still reset.
        If objVars.Count > 0 Then
            ProgressBar1.Visible = True
            ' Maximum equals Count and x runs from 1, so Value reaches exactly Maximum on the last
            ' item. Skipped items still advance the bar.
            ProgressBar1.Maximum = objVars.Count
            For x = 1 To objVars.Count
                ProgressBar1.Value = x
                If objVars.Item(x).type <> 1984425411 Then
                    lvwListItemNeu = ListViewEx1.Items.Add("")
                    lvwListItemNeu.SubItems.Add(objVars.Item(x).VariableTableName)
                    ' Example: a value of 0.025 is shown as 25.
                    lvwListItemNeu.SubItems.Add(objVars.Item(x).Value * 1000)
                    trenn = objVars.Item(x).PrimaryToleranceSymbol
                    lvwListItemNeu.SubItems.Add(trenn)
                    ' An empty tolerance becomes an empty subitem rather than being left out, so
                    ' columns 4 and 5 keep their positions for the calculation below.
                    If objVars.Item(x).PrimaryUpperTolerance = "" Then
                        lvwListItemNeu.SubItems.Add("")
                    Else
                        o = objVars.Item(x).PrimaryUpperTolerance
                        lvwListItemNeu.SubItems.Add(o)
                    End If
                    If objVars.Item(x).PrimaryLowerTolerance = "" Then
                        lvwListItemNeu.SubItems.Add("")
                    Else
                        u = objVars.Item(x).PrimaryLowerTolerance
                        lvwListItemNeu.SubItems.Add(u)
                    End If

                    ' A row is bold when the symbol and both tolerances are empty, or when both
                    ' tolerances are filled, with or without a symbol. Under Option Compare Text,
                    ' > "" is true for any non-empty string.
                    If (objVars.Item(x).PrimaryToleranceSymbol = "") And (objVars.Item(x).PrimaryLowerTolerance = "") And (objVars.Item(x).PrimaryUpperTolerance = "") Then
                        lvwListItemNeu.Font = New System.Drawing.Font(lvwListItemNeu.Font, FontStyle.Bold)
                    End If

                    If (objVars.Item(x).PrimaryToleranceSymbol = "") And (objVars.Item(x).PrimaryLowerTolerance > "") And (objVars.Item(x).PrimaryUpperTolerance > "") Then
                        lvwListItemNeu.Font = New System.Drawing.Font(lvwListItemNeu.Font, FontStyle.Bold)
                    End If

                    If (objVars.Item(x).PrimaryToleranceSymbol > "") And (objVars.Item(x).PrimaryLowerTolerance > "") And (objVars.Item(x).PrimaryUpperTolerance > "") Then
                        lvwListItemNeu.Font = New System.Drawing.Font(lvwListItemNeu.Font, FontStyle.Bold)
                    End If

                    ' A symbol with neither tolerance is shown in red. A row with only one
                    ' tolerance filled gets neither bold nor red.
                    If (objVars.Item(x).PrimaryToleranceSymbol > "") And (objVars.Item(x).PrimaryLowerTolerance = "") And (objVars.Item(x).PrimaryUpperTolerance = "") Then
                        lvwListItemNeu.ForeColor = System.Drawing.Color.Red
                    End If
                    ' Placeholder for column 6, filled below when a calculation mode applies.
                    lvwListItemNeu.SubItems.Add("")

                    ' Each checked option button adds its text after column 6. If none is checked,
                    ' the row ends at column 6.
                    If Me.RadioButton1.Checked Then
                        lvwListItemNeu.SubItems.Add(RadioButton1.Text)
                    End If

                    If Me.RadioButton2.Checked Then
                        lvwListItemNeu.SubItems.Add(RadioButton2.Text)
                    End If

                    If Me.RadioButton3.Checked Then
                        lvwListItemNeu.SubItems.Add(RadioButton3.Text)
                    End If

                    ' GetCal selects the size that goes into column 6. Mode 1 passes the value and
                    ' upper tolerance to Höchstmaß, mode 2 passes the value and both tolerances to
                    ' Mittelmaß, and mode 3 passes the value and lower tolerance to Kleinstmaß.
                    ' Any other mode leaves column 6 empty. The inputs are the texts just placed
                    ' in the row, so the value is already multiplied by 1000.
                    If RegistryOptions.GetCal() = 1 Then
                        lvwListItemNeu.SubItems.Item(6).Text() = Rechenoptionen.Höchstmaß(lvwListItemNeu.SubItems.Item(2).Text, lvwListItemNeu.SubItems.Item(4).Text)
                    End If

                    If RegistryOptions.GetCal() = 2 Then
                        lvwListItemNeu.SubItems.Item(6).Text() = Rechenoptionen.Mittelmaß(lvwListItemNeu.SubItems.Item(2).Text, lvwListItemNeu.SubItems.Item(4).Text, lvwListItemNeu.SubItems.Item(5).Text)
                    End If

                    If RegistryOptions.GetCal() = 3 Then
                        lvwListItemNeu.SubItems.Item(6).Text() = Rechenoptionen.Kleinstmaß(lvwListItemNeu.SubItems.Item(2).Text, lvwListItemNeu.SubItems.Item(5).Text)
                    End If

                End If
            Next x
        End If
        ' These resets run after the loop whether or not any row was added.
        ProgressBar1.Visible = False
        ListViewEx1.Cursor = System.Windows.Forms.Cursors.Default
        Button.Visible = False
        Me.ToolBarButton2.Enabled = False
        Me.ToolBarButton4.Enabled = True
        Me.ToolBarButton5.Enabled = True
        Me.ToolBarButton6.Enabled = True
        Me.ToolBarButton7.Enabled = True
        Me.ToolBarButton9.Enabled = True

        ' The option buttons are enabled only now, after the list has been filled.
        RadioButton1.Enabled = True
        RadioButton2.Enabled = True
        RadioButton3.Enabled = True
    End Sub

End Class
