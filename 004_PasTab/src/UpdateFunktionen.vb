' Keeps Solid Edge objects and Windows Forms controls in public fields that other members of this
' partial class can share. ObjReset drops all of them. PasTab_Threading runs Fall_1, Fall_2 or
' Fall_3, chosen by the number that Reg.GetFilter returns.
Imports SolidEdgeFramework
Imports SolidEdgeFrameWorkSupport
Imports SolidEdgeDraft
Imports SolidEdgeConstants
Imports System.Windows.Forms

Partial Public Class UpdateFunktionen

    ''' <summary>
    ''' The Solid Edge fields are typed As Object, so calls through them are late-bound and resolved
    ''' only at run time.
    ''' </summary>
    Public objApp As Object
    Public objPassmaßLayer As Object
    Public objTxtboxs As Object
    Public objVars As Object
    Public objVariables As Object
    Public UOM As Object
    Public objSheetSetup As Object
    Public objTxtbox As Object
    Public objDim As Object
    Public objLayerOld As Object
    Public objToolBar As System.Windows.Forms.ToolBar
    Public objTabControl As System.Windows.Forms.TabControl
    Public objButton As System.Windows.Forms.Button
    Public ProgressBar1 As System.Windows.Forms.ProgressBar
    Dim Feld As String
    '--------------------------------------------------------------------------------
    Sub ObjReset()

        ' Sets every public field to Nothing so the references can be released; the private Feld
        ' keeps its value.
        objApp = Nothing
        ProgressBar1 = Nothing
        objPassmaßLayer = Nothing
        objTxtboxs = Nothing
        objVars = Nothing
        objVariables = Nothing
        UOM = Nothing
        objSheetSetup = Nothing
        objTxtbox = Nothing
        objDim = Nothing
        objLayerOld = Nothing
        objToolBar = Nothing
        objTabControl = Nothing
        objButton = Nothing


    End Sub
    '--------------------------------------------------------------------------------

    Sub PasTab_Threading()

        ' Any filter value other than 1, 2 or 3 matches no Case, so nothing runs and no error is
        ' raised.
        Select Case Reg.GetFilter()
            Case 1
                Fall_1()
            Case 2
                Fall_2()
            Case 3
                Fall_3()
        End Select

    End Sub

End Class
