' Holds the form's user name, demo flag and demo date as plain get/set properties over backing
' fields, and handles the close button and two context-menu items that hide the big-font and
' filter panels.
Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------Anwender+Demo
    ''' <summary>
    ''' Defaults to False. Nothing here ties it to Demodatum, so callers set both.
    ''' </summary>
    Public Property Demo As Boolean
        Get
            Return _Demo
        End Get
        Set(value As Boolean)
            _Demo = value
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as given, with no range or validity check.
    ''' </summary>
    Public Property Demodatum As Date
        Get
            Return _Demodatum
        End Get
        Set(value As Date)
            _Demodatum = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing or an empty string is accepted unchanged; no trimming or check is applied.
    ''' </summary>
    Public Property Anwender As String
        Get
            Return _Anwender
        End Get
        Set(value As String)
            _Anwender = value
        End Set
    End Property

    Private Sub btnSchliessen_Click(sender As Object, e As System.EventArgs) Handles btnSchliessen.Click
        ' Close raises the form's closing events, so a FormClosing handler can still cancel it.
        Me.Close()
    End Sub

    Private Sub cmstBigfont_miAusblenden_Click(sender As Object, e As System.EventArgs)
        ' Only Visible changes; the panel and its contents stay in place and reappear if Visible
        ' is set back to True.
        Me.panBigfont.Visible = False
    End Sub


    Private Sub cmstFilter_miAusblenden_Click(sender As Object, e As System.EventArgs)
        Me.panFilter.Visible = False
    End Sub

    Private Sub tpC_Click(sender As Object, e As EventArgs) Handles tpC.Click
    End Sub

End Class
