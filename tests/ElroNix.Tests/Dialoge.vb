''' <summary>
''' Answers the program's message boxes during a test: a timer on the UI thread closes each modal
''' MessageBox with the next prepared answer and records its text, so a test can run code that asks.
''' </summary>
Public Class Dialoge
    Implements IDisposable

    Public ReadOnly Texte As New List(Of String)
    Private ReadOnly Antworten As New Queue(Of DialogResult)
    Private WithEvents Uhr As New Timer With {.Interval = 50}

    Public Sub New(ParamArray antwort() As DialogResult)
        For Each a In antwort
            Antworten.Enqueue(a)
        Next
        Uhr.Start()
    End Sub

    Private Sub Uhr_Tick(sender As Object, e As EventArgs) Handles Uhr.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name <> "MessageBoxForm" OrElse Not f.Visible Then Continue For
            Dim feld = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Texte.Add(CStr(feld.GetValue(f)))
            f.DialogResult = If(Antworten.Count > 0, Antworten.Dequeue(), DialogResult.OK)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Uhr.Dispose()
    End Sub
End Class
