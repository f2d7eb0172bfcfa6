Imports System.IO
Imports System.Reflection

' The tests' documents, written in the CAD host stand-in's line format, and the fields that a
' form's Load would set.
Module Host
    Public ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), "SE_Tools_Tests")

    ' Writes the document, opens it in the running host and returns the host.
    Public Function Öffnen(ByVal Name As String, ByVal ParamArray Zeilen() As String) As SolidEdgeFramework.Application
        Directory.CreateDirectory(Ordner)
        Dim Datei As String = Path.Combine(Ordner, Name)
        File.WriteAllLines(Datei, Zeilen)
        Environment.SetEnvironmentVariable("SOLIDEDGE_DOCUMENT", Datei)
        Dim app As SolidEdgeFramework.Application = GetObject(, "SolidEdge.Application")
        app.Documents.Open(Datei)
        Return app
    End Function

    Public Sub Setze(ByVal Objekt As Object, ByVal Feld As String, ByVal Wert As Object)
        Objekt.GetType().GetField(Feld, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).SetValue(Objekt, Wert)
    End Sub

    Public Function Lies(ByVal Objekt As Object, ByVal Feld As String) As Object
        Return Objekt.GetType().GetField(Feld, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(Objekt)
    End Function

    ' Runs a private handler of a form, as its event would.
    Public Sub Rufe(ByVal Objekt As Object, ByVal Methode As String, ByVal ParamArray Argumente() As Object)
        Objekt.GetType().GetMethod(Methode, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(Objekt, Argumente)
    End Sub

    ' A toolbar button's click, as the toolbar raises it.
    Public Sub Klicke(ByVal Leiste As ToolBar, ByVal Knopf As ToolBarButton)
        Rufe(Leiste, "OnButtonClick", New ToolBarButtonClickEventArgs(Knopf))
    End Sub

    ' A shown form that the window manager has made the active one, for code that reads
    ' Form.ActiveForm.
    Public Function AktivesFenster() As Form
        Dim Fenster As New Form
        Fenster.Show()
        Dim Bis As Date = Now.AddSeconds(10)
        Do While Form.ActiveForm Is Nothing And Now < Bis
            Application.DoEvents()
        Loop
        Assert.NotNull(Form.ActiveForm)
        Return Fenster
    End Function

    ' Waits for the worker thread the form started last.
    Public Sub Warte(ByVal Form As Object)
        Dim Thread As Threading.Thread = Lies(Form, "Thread")
        Assert.True(Thread.Join(20000))
    End Sub
End Module
