' Shows a stock report for one article, identified by ArtikelIdent, in an embedded local report.
' On load the form restores its saved size, position and splitter, then runs a stored procedure
' for the article. The result is wrapped in a BindingSource whose filter follows the checked radio
' button, and it is handed with label and flag parameters to the report. Each radio click reruns
' the whole query and rebuilds the report. Closing writes the layout back, unless reading it
' failed earlier.
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports System.ComponentModel
Public Class repLagerSng

    ''' <summary>
    ''' These hold the objects of the latest query; each subDBZugriff call replaces all of them.
    ''' </summary>
    Private da As SqlDataAdapter
    Private ds As DataSet
    Private cmd As SqlCommand
    Private bs As BindingSource
    Private con As SqlConnection
    Private dt As DataTable

    Private rds As ReportDataSource
    ''' <summary>
    ''' Row count returned by Fill for the latest query.
    ''' </summary>
    Private intAnzahl As Integer

    ''' <summary>
    ''' Text describing the active filter, passed to the report as rpSelectionBasis; it keeps its
    ''' previous value if no radio button is checked.
    ''' </summary>
    Private SelectionBasis As String = ""

    Dim _ArtikelIdent As Integer


    ''' <summary>
    ''' Set when reading the layout failed, so closing does not overwrite the stored empty size.
    ''' </summary>
    Dim bolSizeReset As Boolean = False
    Dim Start As Integer = 0

    Public Property ArtikelIdent As Integer
        Get
            Return _ArtikelIdent
        End Get
        Set(value As Integer)
            _ArtikelIdent = value
        End Set
    End Property

    Private Sub RepLoad(sender As Object, e As EventArgs) Handles Me.Load
        MakeDatenPool(False)



        ' The layout is restored before the data is loaded, and styling is applied last.
        subLesenSettings()
        subDBZugriff()
        subControlStyle(Me, False, False)
        Start = 1
    End Sub
    Private Sub RepShown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub

    ''' <summary>
    ''' Builds a new connection, command and adapter on every call; Fill opens and closes the closed
    ''' connection itself.
    ''' </summary>
    Sub subDBZugriff()
        Try


            Dim strCon As String = strConnectionString
            con = New SqlConnection
            con.ConnectionString = strCon

            ds = New DataSet

            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure

            cmd.CommandText = "usp_RepLagerSng" 'Name der Stored Procedure
            With cmd.Parameters
                .Add("@ArtikelIdent", SqlDbType.Int).Value = ArtikelIdent
            End With


            da = New SqlDataAdapter(cmd)
            ' AddWithKey copies key information into the schema. Constraints are off during Fill
            ' and are checked again when re-enabled, which throws into the Catch below if rows
            ' break them.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ds.EnforceConstraints = False
            intAnzahl = da.Fill(ds, "Daten") 'Name der Tabelle
            ds.EnforceConstraints = True
            dt = ds.Tables("Daten")

            bs = New BindingSource
            bs.DataSource = ds
            bs.DataMember = "Daten" 'Name der Tabelle

            ' The checks run in this order, so if several buttons were checked the last one wins.
            ' Example: with rbNegativeMengen checked, a row with LagerBestand -3 is shown and a
            ' row with 0 is hidden. The query is not filtered; only the BindingSource view is.
            If rbAlle.Checked = True Then
                bs.Filter = ""
                SelectionBasis = "Komplettliste, keine Auswahlkriterien gesetzt "
            End If
            If rbOhneMengen.Checked = True Then
                bs.Filter = "LagerBestand = 0"
                SelectionBasis = "Liste ohne Lagerbestände"
            End If
            If rbNegativeMengen.Checked = True Then
                bs.Filter = "LagerBestand < 0"
                SelectionBasis = "Liste mit negativen Lagerbeständen (Unterdeckung)"
            End If
            If rbGesperrte.Checked = True Then
                bs.Filter = "Sperre = True"
                SelectionBasis = "Liste mit gesperrten Lagerbeständen"
            End If
            
            ' Labels and flags come from settings read with scope "S"c; CStr turns each Boolean
            ' flag into "True" or "False" for the report.
            Dim rpQualID1Name = New ReportParameter("rpQualID1Name", fctReadString("StrgLagerQualID1Name", "S"c))
            Dim rpQualID1Aktiv = New ReportParameter("rpQualID1Aktiv", CStr(subReadBoolean("StrgLagerQualID1Aktiv", "S"c)))

            Dim rpQualID2Name = New ReportParameter("rpQualID2Name", fctReadString("StrgLagerQualID2Name", "S"c))
            Dim rpQualID2Aktiv = New ReportParameter("rpQualID2Aktiv", CStr(subReadBoolean("StrgLagerQualID2Aktiv", "S"c)))

            Dim rpLID1Name = New ReportParameter("rpLID1Name", fctReadString("StrgLagerLID1Name", "S"c))
            Dim rpLID1Aktiv = New ReportParameter("rpLID1Aktiv", CStr(subReadBoolean("StrgLagerLID1Aktiv", "S"c)))

            Dim rpLID2Name = New ReportParameter("rpLID2Name", fctReadString("StrgLagerLID2Name", "S"c))
            Dim rpLID2Aktiv = New ReportParameter("rpLID2Aktiv", CStr(subReadBoolean("StrgLagerLID2Aktiv", "S"c)))

            Dim rpLID3Name = New ReportParameter("rpLID3Name", fctReadString("StrgLagerLID3Name", "S"c))
            Dim rpLID3Aktiv = New ReportParameter("rpLID3Aktiv", CStr(subReadBoolean("StrgLagerLID3Aktiv", "S"c)))

            Dim rpLID4Name = New ReportParameter("rpLID4Name", fctReadString("StrgLagerLID4Name", "S"c))
            Dim rpLID4Aktiv = New ReportParameter("rpLID4Aktiv", CStr(subReadBoolean("StrgLagerLID4Aktiv", "S"c)))

            Dim rpLID5Name = New ReportParameter("rpLID5Name", fctReadString("StrgLagerLID5Name", "S"c))
            Dim rpLID5Aktiv = New ReportParameter("rpLID5Aktiv", CStr(subReadBoolean("StrgLagerLID5Aktiv", "S"c)))

            
            Dim rpSelectionBasis = New ReportParameter("rpSelectionBasis", SelectionBasis)

            ' Reset clears the previous report and its data sources, so repeated calls do not
            ' stack sources. The name "DataSet1" must match the dataset name in the report
            ' definition.
            rds = New ReportDataSource()
            rds.Name = "DataSet1"
            rds.Value = bs
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.DataSources.Add(rds)
            ReportViewer1.ProcessingMode = ProcessingMode.Local
            ReportViewer1.LocalReport.ReportEmbeddedResource = "ElroNix.repLagerSng.rdlc"

          

            ' Parameters are set after the embedded report is assigned, and every name must match
            ' a parameter defined in the report.
            ReportViewer1.LocalReport.SetParameters(New ReportParameter() {rpQualID1Name, rpQualID1Aktiv, rpQualID2Name, rpQualID2Aktiv, rpLID1Name, rpLID1Aktiv, _
                                                                           rpLID2Name, rpLID2Aktiv, rpLID3Name, rpLID3Aktiv, rpLID4Name, rpLID4Aktiv, rpLID5Name, rpLID5Aktiv, rpSelectionBasis})
            ReportViewer1.RefreshReport()


        Catch ex As Exception
            Dim StrTitle As String = "Datenbankzugriff"
            Dim s(4) As String
            s(0) = Me.Name
            s(1) = "subDBZugriff"
            ' Err is filled from the caught exception, so number and description describe that
            ' failure.
            s(2) = CStr(Err.Number)
            s(3) = Err.Description
            s(4) = "Fehler beim Datenbankzugriff"
            fctShowMessageError(s, StrTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Public Function fctValidierung(ByVal VonWem As Object) As Boolean

    End Function
    ''' <summary>
    ''' An empty stored size means nothing has been saved yet, so the designer layout is kept. A
    ''' stored splitter distance of 0 is treated the same way, keeping the current value.
    ''' </summary>
    Public Sub subLesenSettings()
        Try
            Dim sz As Size = fctReadSize("repLagerSng_Size")
            If Not sz.IsEmpty Then
                Me.Size = fctReadSize("repLagerSng_Size")
                Me.Location = fctReadPoint("repLagerSng_Location")
                scParameter__Report.SplitterDistance = If(fctReadInt32("repLagerSng_scParameter__Report_SD") = 0, Me.scParameter__Report.SplitterDistance, fctReadInt32("repLagerSng_scParameter__Report_SD"))

            End If
        Catch ex As Exception
            Dim StrTitle As String = "Einstellungen"
            Dim s(4) As String
            s(0) = Me.Name
            s(1) = "subLesenSettings"
            s(2) = CStr(Err.Number)
            s(3) = Err.Description
            s(4) = "Einstellungen für das Frame lassen sich nicht lesen"
            fctShowMessageError(s, StrTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            ' Writing an empty size makes the next load skip restoring, and the flag stops closing
            ' from overwriting it.
            subWriteSize("repLagerSng_Size", New Size(0, 0))
            bolSizeReset = True
        End Try
    End Sub
    Public Sub subSchreibenSettings()
        Try
            ' Skips writing after a failed read, so the empty size written there survives.
            If bolSizeReset = True Then
                Exit Sub
            End If
            subWriteSize("repLagerSng_Size", Me.Size)
            subWritePoint("repLagerSng_Location", Me.Location)
            subWriteInt32("repLagerSng_scParameter__Report_SD", Me.scParameter__Report.SplitterDistance)

        Catch ex As Exception
            Dim StrTitle As String = "Einstellungen"
            Dim s(4) As String
            s(0) = Me.Name
            s(1) = "subSchreibenSettings"
            s(2) = CStr(Err.Number)
            s(3) = Err.Description
            s(4) = "Einstellungen für das Frame lassen sich nicht schreiben"
            fctShowMessageError(s, StrTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub RepFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        subSchreibenSettings()

    End Sub

    ''' <summary>
    ''' Shared by all four filter buttons; each click rebuilds the data and the report rather than
    ''' only changing the filter.
    ''' </summary>
    Private Sub rbGesperrte_Click(sender As Object, e As EventArgs) Handles rbNegativeMengen.Click, rbGesperrte.Click, rbAlle.Click, rbOhneMengen.Click
        subDBZugriff()
    End Sub
End Class
