' Loads, for one article ident, the article's variants, storage, storage exceptions, notes,
' customer prices, standard prices, special prices and discounts, and shows each in its own grid
' on the form. Each block runs one stored procedure through the shared form fields con and cmd,
' fills a fresh DataSet via its own SqlDataAdapter and binds it to a DataGridView through a new
' BindingSource. The variants block also adds two display-name columns and fills them on the
' client. fctdsArtikelSngFill refills the main article DataSet through an adapter set up
' elsewhere. Option Compare Text makes the column-name check below case-insensitive.
Option Compare Text

Imports System.Data.SqlClient


Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads every grid from scratch on each call, so earlier DataSets, adapters and
    ''' BindingSources are dropped and the grids rebind. subLoadGroup runs between the
    ''' customer-price and standard-price blocks.
    ''' </summary>
    Public Sub subZusatzdatenLaden(ByVal intArtikelIdent As Integer)


        ' Runs before the connection string is copied, so every query below uses the string as it
        ' stands after this call.
        Call subAktuelleDatenbank()

        Dim strConnectionString As String = modDB.strConnectionString

        Dim blnColumnExists As Boolean
        Dim intAnzahlDatensaetze As Integer = 0
        Dim blnDelFlag As Boolean = False

        ' The connection is never opened here, because SqlDataAdapter.Fill opens a closed
        ' connection itself and closes it again after each fill.
        con = New SqlConnection
        con.ConnectionString = strConnectionString

        '-------------Varianten--------------'

        dsZusatzArtikelVarianten = New DataSet
        ' A new command for each block keeps parameters from a previous block out of this call.
        ' con and cmd are shared form fields, and cmd keeps the last command when the method ends.
        cmd = New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectArtikelVariantenMulti"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
            .Add("@DelFlag", SqlDbType.Bit).Value = blnDelFlag
        End With
        daZusatzArtikelVarianten = New SqlDataAdapter(cmd)
        ' AddWithKey also takes primary-key and column metadata from the result set, so the table
        ' gets keys and can get read-only columns.
        daZusatzArtikelVarianten.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ' Constraints are off during the fill and back on after it. Turning them on checks every
        ' loaded row, and a violation throws at that point.
        dsZusatzArtikelVarianten.EnforceConstraints = False
        intAnzahlDatensaetze = daZusatzArtikelVarianten.Fill(dsZusatzArtikelVarianten, "ArtikelVarianten")
        dsZusatzArtikelVarianten.EnforceConstraints = True

        ' With Option Compare Text this match ignores case, so "kurzname" also counts as a hit.
        blnColumnExists = False
        For Each clmColumn As DataColumn In dsZusatzArtikelVarianten.Tables("ArtikelVarianten").Columns
            If clmColumn.ColumnName.ToString = "KurzName" Then
                blnColumnExists = True
            End If
        Next

        ' If no KurzName column came back, two writable string columns are added for the display
        ' names set in the loop below.
        If blnColumnExists = False Then
            Dim dtaTempArtikelVarianten As DataTable = dsZusatzArtikelVarianten.Tables("ArtikelVarianten")

            Dim clmKurzNameArtikel As New DataColumn
            With clmKurzNameArtikel
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "KurzNameArtikel"
            End With

            Dim clmKurzNameLieferant As New DataColumn
            With clmKurzNameLieferant
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "KurzNameLieferant"
            End With

            With dtaTempArtikelVarianten.Columns
                .Add(clmKurzNameArtikel)
                .Add(clmKurzNameLieferant)
            End With
        End If

        ' Walks all loaded rows through a default view. The names come from
        ' fctDatenPoolNameBezeichnung and live only in this DataSet.
        Dim dtlTempArtikelVarianten As DataView = New DataView(dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))

        For Each drvDatenansicht As DataRowView In dtlTempArtikelVarianten
            ' CInt throws on a DBNull ident, so ArtikelIdent and LieferantenIdent need a value in
            ' every row.
            drvDatenansicht("KurzNameArtikel") = fctDatenPoolNameBezeichnung("Artikel", CInt(drvDatenansicht("ArtikelIdent")), False)
            drvDatenansicht("KurzNameLieferant") = fctDatenPoolNameBezeichnung("Lieferanten", CInt(drvDatenansicht("LieferantenIdent")), False)
        Next

        bsZusatzArtikelVarianten = New BindingSource
        bsZusatzArtikelVarianten.DataMember = "ArtikelVarianten"
        bsZusatzArtikelVarianten.DataSource = dsZusatzArtikelVarianten

        ' Clears any read-only flags that AddWithKey set, so the grid can edit every column. The
        ' added name columns are already writable.
        For Each clmColumn As DataColumn In dsZusatzArtikelVarianten.Tables("ArtikelVarianten").Columns
            clmColumn.ReadOnly = False
        Next

        ' Full-row selection is set in the same way on every grid this method binds.
        With Me.dgvArtikelVarianten
            .DataSource = bsZusatzArtikelVarianten
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        '----------------Lager------------------'

        dsZusatzLager = New DataSet
        cmd = New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectLagerMulti"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
        End With
        daZusatzLager = New SqlDataAdapter(cmd)
        daZusatzLager.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsZusatzLager.EnforceConstraints = False
        ' Like every other fill in this method, the row count goes into intAnzahlDatensaetze and
        ' is overwritten by the next fill.
        intAnzahlDatensaetze = daZusatzLager.Fill(dsZusatzLager, "Lager")
        dsZusatzLager.EnforceConstraints = True

        ' Same read-only reset as for the variants, here for the storage table.
        For Each clmColumn As DataColumn In dsZusatzLager.Tables("Lager").Columns
            clmColumn.ReadOnly = False
        Next

        bsZusatzLager = New BindingSource
        bsZusatzLager.DataMember = "Lager"
        bsZusatzLager.DataSource = dsZusatzLager

        With Me.dgvLager
            .DataSource = bsZusatzLager
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        '-------------Lagerausnahmen------------'

        dsZusatzLagerAusnahmen = New DataSet
        cmd = New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectLagerAusnahmenMulti"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
        End With
        daZusatzLagerAusnahmen = New SqlDataAdapter(cmd)
        daZusatzLagerAusnahmen.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsZusatzLagerAusnahmen.EnforceConstraints = False
        intAnzahlDatensaetze = daZusatzLagerAusnahmen.Fill(dsZusatzLagerAusnahmen, "LagerAusnahmen")
        dsZusatzLagerAusnahmen.EnforceConstraints = True

        ' This block does not reset ReadOnly, so the storage-exception columns keep whatever
        ' read-only flags AddWithKey gave them.
        bsZusatzLagerAusnahmen = New BindingSource
        bsZusatzLagerAusnahmen.DataMember = "LagerAusnahmen"
        bsZusatzLagerAusnahmen.DataSource = dsZusatzLagerAusnahmen

        With Me.dgvLagerAusnahmen
            .DataSource = bsZusatzLagerAusnahmen
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        '--------------Notizen------------'

        dsNotizenMultiArtikel = New DataSet
        cmd = New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectNotizenMultiArtikel"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
        End With
        daNotizen = New SqlDataAdapter(cmd)
        daNotizen.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsNotizenMultiArtikel.EnforceConstraints = False
        intAnzahlDatensaetze = daNotizen.Fill(dsNotizenMultiArtikel, "Notizen")
        dsNotizenMultiArtikel.EnforceConstraints = True

        For Each clmColumn As DataColumn In dsNotizenMultiArtikel.Tables("Notizen").Columns
            clmColumn.ReadOnly = False
        Next

        bsNotizenMultiArtikel = New BindingSource
        ' From here on DataSource is set before DataMember, the reverse of the blocks above. Both
        ' orders end with the same binding.
        bsNotizenMultiArtikel.DataSource = dsNotizenMultiArtikel
        bsNotizenMultiArtikel.DataMember = "Notizen"

        With Me.dgvNotizen
            .DataSource = bsNotizenMultiArtikel
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        '------------Kundenpreise-------------'

        dsKundenPreiseMultiArtikel = New DataSet
        cmd = New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectKundenPreiseMultiArtikel"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
        End With
        daKundenPreiseMultiArtikel = New SqlDataAdapter(cmd)
        daKundenPreiseMultiArtikel.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsKundenPreiseMultiArtikel.EnforceConstraints = False
        ' The customer-price table is filled and bound before subLoadGroup runs.
        intAnzahlDatensaetze = daKundenPreiseMultiArtikel.Fill(dsKundenPreiseMultiArtikel, "KundenPreise")
        dsKundenPreiseMultiArtikel.EnforceConstraints = True

        For Each clmColumn As DataColumn In dsKundenPreiseMultiArtikel.Tables("KundenPreise").Columns
            clmColumn.ReadOnly = False
        Next

        bsKundenPreiseMultiArtikel = New BindingSource
        bsKundenPreiseMultiArtikel.DataSource = dsKundenPreiseMultiArtikel
        bsKundenPreiseMultiArtikel.DataMember = "KundenPreise"

        With Me.dgvKundenPreise
            .DataSource = bsKundenPreiseMultiArtikel
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        '--------------Preisgruppen fuellen---------'

        subLoadGroup()

        '--------------Auswahl Standardpreise---------'

        dsArtikelPreiseStdMulti = New DataSet
        ' Standard prices load only after subLoadGroup has returned.
        cmd = New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectArtikelPreiseStdMulti"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
        End With
        daArtikelPreiseStdMulti = New SqlDataAdapter(cmd)
        daArtikelPreiseStdMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsArtikelPreiseStdMulti.EnforceConstraints = False
        intAnzahlDatensaetze = daArtikelPreiseStdMulti.Fill(dsArtikelPreiseStdMulti, "ArtikelPreiseStd")
        dsArtikelPreiseStdMulti.EnforceConstraints = True

        For Each clmColumn As DataColumn In dsArtikelPreiseStdMulti.Tables("ArtikelPreiseStd").Columns
            clmColumn.ReadOnly = False
        Next

        bsArtikelPreiseStd = New BindingSource
        bsArtikelPreiseStd.DataSource = dsArtikelPreiseStdMulti
        bsArtikelPreiseStd.DataMember = "ArtikelPreiseStd"

        With Me.dgvArtikelPreiseStd
            .DataSource = bsArtikelPreiseStd
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        '----------------------Sonderpreise---------------'

        dsSonderPreiseMulti = New DataSet
        cmd = New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        ' This procedure's result is stored under the table name "SonderPreise", and that name is
        ' what the BindingSource below uses.
        cmd.CommandText = "usp_SelectArtikelPreiseMulti"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
        End With
        daSonderPreiseMulti = New SqlDataAdapter(cmd)
        daSonderPreiseMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsSonderPreiseMulti.EnforceConstraints = False
        intAnzahlDatensaetze = daSonderPreiseMulti.Fill(dsSonderPreiseMulti, "SonderPreise")
        dsSonderPreiseMulti.EnforceConstraints = True

        For Each clmColumn As DataColumn In dsSonderPreiseMulti.Tables("SonderPreise").Columns
            clmColumn.ReadOnly = False
        Next

        bsSonderPreiseMulti = New BindingSource
        bsSonderPreiseMulti.DataSource = dsSonderPreiseMulti
        bsSonderPreiseMulti.DataMember = "SonderPreise"

        With Me.dgvSonderPreise
            .DataSource = bsSonderPreiseMulti
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        '---------------Artikelrabatte---------------'

        dsArtikelRabatteMulti = New DataSet
        cmd = New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectArtikelRabatteMulti"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
        End With
        daArtikelRabatteMulti = New SqlDataAdapter(cmd)
        daArtikelRabatteMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsArtikelRabatteMulti.EnforceConstraints = False
        ' The discount grid's columns come from this result set, and the header formatting below
        ' depends on them.
        intAnzahlDatensaetze = daArtikelRabatteMulti.Fill(dsArtikelRabatteMulti, "ArtikelRabatte")
        dsArtikelRabatteMulti.EnforceConstraints = True

        For Each clmColumn As DataColumn In dsArtikelRabatteMulti.Tables("ArtikelRabatte").Columns
            clmColumn.ReadOnly = False
        Next

        bsArtikelRabatteMulti = New BindingSource
        bsArtikelRabatteMulti.DataSource = dsArtikelRabatteMulti
        bsArtikelRabatteMulti.DataMember = "ArtikelRabatte"

        With Me.dgvArtikelRabatte
            .DataSource = bsArtikelRabatteMulti
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        ' AllCells sizes each column to its widest header or cell, and the layout changes when the
        ' data changes.
        With Me.dgvArtikelRabatte
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            .Columns("AR_MengeBis").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("AR_ArtikelRabatt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        End With

    End Sub

    ''' <summary>
    ''' Empties dsArtikelSng and refills its "Artikel" table with daArtikelSng, which must already
    ''' be set up with a connection and command. The row count goes into the form field
    ''' intAnzahlArtikelSng and is also returned.
    ''' </summary>
    Public Function fctdsArtikelSngFill() As Integer

        ' Clear removes the rows of every table in dsArtikelSng, not only "Artikel", so the fill
        ' starts from an empty table instead of merging with old rows.
        dsArtikelSng.Clear()
        dsArtikelSng.EnforceConstraints = False
        ' Fill returns the number of rows added or refreshed. An empty result gives 0.
        intAnzahlArtikelSng = daArtikelSng.Fill(dsArtikelSng, "Artikel")
        dsArtikelSng.EnforceConstraints = True

        Return (intAnzahlArtikelSng)

    End Function

End Class
