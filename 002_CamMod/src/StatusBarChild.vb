Imports System.Windows.Forms
Public Class StatusBarChild

    Public ChildObject

    Public StatusBar As StatusBar
    Public Panel As Integer
    Public Margin As Integer

    Declare Function SendMessage Lib "user32" Alias "SendMessageA" _
        (ByVal hwnd As Integer, _
        ByVal msg As Integer, _
        ByVal wParam As Integer, _
        ByRef lParam As RECT) As Long

    Public Const WM_USER As Long = &H400&
    Public Const SB_GETRECT As Long = WM_USER + 10
    Structure RECT
        Dim Left As Integer, Top As Integer, Right As Integer, Bottom As Integer
    End Structure

    Sub Resize()
        Dim R As RECT
        ' SB_GETRECT fills R with the rectangle of panel number Panel, in the status bar's client
        ' coordinates.
        SendMessage(StatusBar.Handle.ToInt32, SB_GETRECT, Panel, R)
        ' ChildObject is untyped, so these members are bound late and it must expose Left, Top,
        ' Height and Width.
        With ChildObject
            .Left = R.Left + Margin
            .Top = R.Top + Margin
            ' Margin is taken from both sides: a 100 by 20 rectangle with margin 2 gives a 96 by
            ' 16 child at offset 2,2.
            .Height = R.Bottom - R.Top - 2 * Margin
            .Width = R.Right - R.Left - 2 * Margin
        End With
    End Sub

    Sub New(ByRef obj As Object, ByRef sb As StatusBar, Optional ByRef intPanelNumber As Integer = 0, Optional ByVal intMargin As Integer = 2)
        '  Hold the child object (the control)..
        ChildObject = obj
        '  Hold the other stuff...
        StatusBar = sb
        Panel = intPanelNumber
        Margin = intMargin
        '  Now set the control's parent to the status bar
        ChildObject.Parent = StatusBar
        '  Resize it to fit within the panel.
        Resize()
        ' Shown only after reparenting and fitting, so it appears already in place.
        ChildObject.Visible = True
    End Sub
End Class
