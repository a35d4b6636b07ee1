' Loads the supplementary tabs of the single-article form for one article ident and refills the
' form's main article table. subZusatzdatenLaden runs one stored procedure per tab (variants,
' stock, stock exceptions, notes, customer prices, standard prices, special prices, discounts),
' fills each result into its own DataSet, and shows it in a DataGridView through a BindingSource.
' Every query goes through the same shared con field, and the cmd field is replaced before each
' query. Customer-group prices are loaded in the middle of that sequence by subLoadGroup.
' fctdsArtikelSngFill refills dsArtikelSng through daArtikelSng, so that adapter must already be
' configured before it is called.
Option Compare Text

Imports ElroNix.modDB

Partial Public Class frmArtikelSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call replaces every DataSet, adapter and BindingSource it touches, so the grids show
    ''' only the data for intArtikelIdent afterwards.
    ''' </summary>
    Public Sub subZusatzdatenLaden(ByVal intArtikelIdent As Integer)
        Dim blnColumnExists As Boolean

        ' Called before strConnectionString is read, so the connection uses whatever database
        ' modDB holds after this call.
        modDB.subAktuelleDatenbank()

        Dim intReturnValue As Integer = 0
        Dim strConnectionString As String = modDB.strConnectionString
        Dim blnDelFlag As Boolean = False

        ' The connection is never opened here, because SqlDataAdapter.Fill opens a closed
        ' connection itself and closes it again afterwards.
        con = New SqlClient.SqlConnection
        con.ConnectionString = strConnectionString

        '   dsZusatzArtikelVarianten einlesen
        dsZusatzArtikelVarianten = New DataSet

        ' A fresh SqlCommand starts with an empty Parameters collection. Reusing the previous
        ' command would add a second @ArtikelIdent parameter.
        cmd = New SqlClient.SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectArtikelVariantenMulti"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
            ' Only the variants query takes @DelFlag, and it is always passed as False here.
            .Add("@DelFlag", SqlDbType.Bit).Value = blnDelFlag
        End With

        daZusatzArtikelVarianten = New SqlClient.SqlDataAdapter(cmd)
        ' AddWithKey also imports primary keys and column flags such as ReadOnly, which the
        ' ReadOnly loops further down undo.
        daZusatzArtikelVarianten.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ' With constraints off, Fill does not throw in the middle of loading. Setting
        ' EnforceConstraints back to True checks all rows at once and raises ConstraintException
        ' if any row breaks a key.
        dsZusatzArtikelVarianten.EnforceConstraints = False
        intReturnValue = daZusatzArtikelVarianten.Fill(dsZusatzArtikelVarianten, "ArtikelVarianten")
        dsZusatzArtikelVarianten.EnforceConstraints = True

        blnColumnExists = False

        ' Option Compare Text makes this name comparison case-insensitive, so a column called
        ' "kurzname" also counts as present.
        For Each column As DataColumn In dsZusatzArtikelVarianten.Tables("ArtikelVarianten").Columns
            If column.ColumnName.ToString() = "KurzName" Then
                blnColumnExists = True
            End If
        Next

        ' The loop below writes KurzNameArtikel and KurzNameLieferant. These two string columns
        ' are appended only when the result has no column named KurzName.
        If blnColumnExists = False Then
            With dsZusatzArtikelVarianten.Tables("ArtikelVarianten")
                Dim column1 As New DataColumn

                With column1
                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "KurzNameArtikel"
                End With

                Dim column2 As New DataColumn

                With column2
                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "KurzNameLieferant"
                End With

                .Columns.Add(column1)
                .Columns.Add(column2)
            End With
        End If

        ' Kurzname Artikel und Lieferanten befüllen
        Dim dvArtikelVarianten As New DataView(dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))

        ' The DataView has no filter, so it visits every row of ArtikelVarianten. Writing through
        ' a DataRowView edits the underlying DataRow.
        For Each rowView As DataRowView In dvArtikelVarianten
            ' CInt throws on a DBNull value, so a row without ArtikelIdent or LieferantenIdent
            ' stops the whole load here.
            rowView("KurzNameArtikel") = fctDatenPoolNameBezeichnung("Artikel", CInt(rowView("ArtikelIdent")), False)
            rowView("KurzNameLieferant") = fctDatenPoolNameBezeichnung("Lieferanten", CInt(rowView("LieferantenIdent")), False)
        Next

        bsZusatzArtikelVarianten = New BindingSource
        bsZusatzArtikelVarianten.DataMember = "ArtikelVarianten"
        bsZusatzArtikelVarianten.DataSource = dsZusatzArtikelVarianten

        ' This clears any read-only flags set by AddWithKey on the variants columns, so grid cells
        ' and code can write to every column.
        For Each column As DataColumn In dsZusatzArtikelVarianten.Tables("ArtikelVarianten").Columns
            column.ReadOnly = False
        Next

        ' The grid builds its columns from the bound table. FullRowSelect makes a click select the
        ' whole row, here and in every grid below.
        With dgvArtikelVarianten
            .DataSource = bsZusatzArtikelVarianten
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        'dsZusatzLager einlesen
        dsZusatzLager = New DataSet

        cmd = New SqlClient.SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectLagerMulti"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
        End With

        ' The adapter is kept in a form field, so it remains available after this method returns.
        daZusatzLager = New SqlClient.SqlDataAdapter(cmd)
        daZusatzLager.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsZusatzLager.EnforceConstraints = False
        intReturnValue = daZusatzLager.Fill(dsZusatzLager, "Lager")
        dsZusatzLager.EnforceConstraints = True

        ' Same read-only reset as for the variants. It runs after Fill, because the flags only
        ' exist once the schema has been loaded.
        For Each column As DataColumn In dsZusatzLager.Tables("Lager").Columns
            column.ReadOnly = False
        Next

        bsZusatzLager = New BindingSource
        bsZusatzLager.DataMember = "Lager"
        bsZusatzLager.DataSource = dsZusatzLager

        With dgvLager
            .DataSource = bsZusatzLager
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        'dsZusatzLagerAusnahmen einlesen
        dsZusatzLagerAusnahmen = New DataSet

        cmd = New SqlClient.SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectLagerAusnahmenMulti"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
        End With


        ' Unlike the other tables, LagerAusnahmen gets no read-only reset, so its columns keep the
        ' flags taken from the database schema.
        daZusatzLagerAusnahmen = New SqlClient.SqlDataAdapter(cmd)
        daZusatzLagerAusnahmen.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsZusatzLagerAusnahmen.EnforceConstraints = False
        intReturnValue = daZusatzLagerAusnahmen.Fill(dsZusatzLagerAusnahmen, "LagerAusnahmen")
        dsZusatzLagerAusnahmen.EnforceConstraints = True

        bsZusatzLagerAusnahmen = New BindingSource
        bsZusatzLagerAusnahmen.DataMember = "LagerAusnahmen"
        bsZusatzLagerAusnahmen.DataSource = dsZusatzLagerAusnahmen


        With dgvLagerAusnahmen
            .DataSource = bsZusatzLagerAusnahmen
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        'dsNotizenMultiArtikel einlesen
        dsNotizenMultiArtikel = New DataSet

        cmd = New SqlClient.SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectNotizenMultiArtikel"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
        End With

        daNotizen = New SqlClient.SqlDataAdapter(cmd)
        daNotizen.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsNotizenMultiArtikel.EnforceConstraints = False
        intReturnValue = daNotizen.Fill(dsNotizenMultiArtikel, "Notizen")
        dsNotizenMultiArtikel.EnforceConstraints = True

        For Each column As DataColumn In dsNotizenMultiArtikel.Tables("Notizen").Columns
            column.ReadOnly = False
        Next

        bsNotizenMultiArtikel = New BindingSource
        ' Here DataSource is set before DataMember. The BindingSource resolves the Notizen table
        ' in either order.
        bsNotizenMultiArtikel.DataSource = dsNotizenMultiArtikel
        bsNotizenMultiArtikel.DataMember = "Notizen"

        With dgvNotizen
            .DataSource = bsNotizenMultiArtikel
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        'dsKundenPreiseMultiArtikel einlesen
        dsKundenPreiseMultiArtikel = New DataSet

        ' Customer prices follow the same pattern: new command, key-aware Fill with constraints
        ' suspended, writable columns, then binding.
        cmd = New SqlClient.SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectKundenPreiseMultiArtikel"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
        End With

        daKundenPreiseMultiArtikel = New SqlClient.SqlDataAdapter(cmd)
        daKundenPreiseMultiArtikel.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsKundenPreiseMultiArtikel.EnforceConstraints = False
        intReturnValue = daKundenPreiseMultiArtikel.Fill(dsKundenPreiseMultiArtikel, "KundenPreise")
        dsKundenPreiseMultiArtikel.EnforceConstraints = True

        For Each column As DataColumn In dsKundenPreiseMultiArtikel.Tables("KundenPreise").Columns
            column.ReadOnly = False
        Next

        bsKundenPreiseMultiArtikel = New BindingSource
        bsKundenPreiseMultiArtikel.DataSource = dsKundenPreiseMultiArtikel
        bsKundenPreiseMultiArtikel.DataMember = "KundenPreise"

        With dgvKundenPreise
            .DataSource = bsKundenPreiseMultiArtikel
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        'dsKundenGruppenPreiseMultiArtikel einlesen
        subLoadGroup()

        'dsArtikelPreiseStdMulti einlesen
        dsArtikelPreiseStdMulti = New DataSet

        ' Standard prices are loaded after subLoadGroup has run, following the same steps as the
        ' queries above.
        cmd = New SqlClient.SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectArtikelPreiseStdMulti"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
        End With

        daArtikelPreiseStdMulti = New SqlClient.SqlDataAdapter(cmd)
        daArtikelPreiseStdMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsArtikelPreiseStdMulti.EnforceConstraints = False
        intReturnValue = daArtikelPreiseStdMulti.Fill(dsArtikelPreiseStdMulti, "ArtikelPreiseStd")
        dsArtikelPreiseStdMulti.EnforceConstraints = True

        For Each column As DataColumn In dsArtikelPreiseStdMulti.Tables("ArtikelPreiseStd").Columns
            column.ReadOnly = False
        Next

        bsArtikelPreiseStd = New BindingSource
        bsArtikelPreiseStd.DataSource = dsArtikelPreiseStdMulti
        bsArtikelPreiseStd.DataMember = "ArtikelPreiseStd"

        With dgvArtikelPreiseStd
            .DataSource = bsArtikelPreiseStd
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        'dsSonderPreiseMulti einlesen

        dsSonderPreiseMulti = New DataSet

        cmd = New SqlClient.SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        ' The procedure name differs from the DataSet name, but the result is stored and bound as
        ' the SonderPreise table.
        cmd.CommandText = "usp_SelectArtikelPreiseMulti"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
        End With

        daSonderPreiseMulti = New SqlClient.SqlDataAdapter(cmd)
        daSonderPreiseMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsSonderPreiseMulti.EnforceConstraints = False


        ' This is the only fill without a ReadOnly reset in front of it. Its reset follows in the
        ' loop below, once the schema exists.
        intReturnValue = daSonderPreiseMulti.Fill(dsSonderPreiseMulti, "SonderPreise")

        dsSonderPreiseMulti.EnforceConstraints = True


        For Each column As DataColumn In dsSonderPreiseMulti.Tables("SonderPreise").Columns
            column.ReadOnly = False
        Next

        bsSonderPreiseMulti = New BindingSource
        bsSonderPreiseMulti.DataSource = dsSonderPreiseMulti
        bsSonderPreiseMulti.DataMember = "SonderPreise"

        With dgvSonderPreise
            .DataSource = bsSonderPreiseMulti
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        ' dsArtikelRabatteMulti einlesen

        dsArtikelRabatteMulti = New DataSet

        cmd = New SqlClient.SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectArtikelRabatteMulti"

        With cmd.Parameters
            .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
        End With

        daArtikelRabatteMulti = New SqlClient.SqlDataAdapter(cmd)
        daArtikelRabatteMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsArtikelRabatteMulti.EnforceConstraints = False
        intReturnValue = daArtikelRabatteMulti.Fill(dsArtikelRabatteMulti, "ArtikelRabatte")
        dsArtikelRabatteMulti.EnforceConstraints = True

        For Each column As DataColumn In dsArtikelRabatteMulti.Tables("ArtikelRabatte").Columns
            column.ReadOnly = False
        Next

        bsArtikelRabatteMulti = New BindingSource
        bsArtikelRabatteMulti.DataSource = dsArtikelRabatteMulti
        bsArtikelRabatteMulti.DataMember = "ArtikelRabatte"

        With dgvArtikelRabatte
            .DataSource = bsArtikelRabatteMulti
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        ' AllCells sizes each column to the widest cell, header included, so it reads the loaded
        ' rows.
        dgvArtikelRabatte.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        ' The discount result must contain the columns AR_MengeBis and AR_ArtikelRabatt. Otherwise
        ' Columns returns Nothing, and setting the header style throws NullReferenceException.
        dgvArtikelRabatte.Columns("AR_MengeBis").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvArtikelRabatte.Columns("AR_ArtikelRabatt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    ''' <summary>
    ''' Returns the number of rows Fill loaded into the Artikel table and also stores it in
    ''' intAnzahlArtikelSng. Zero means the select returned no rows.
    ''' </summary>
    Public Function fctdsArtikelSngFill() As Integer

        ' Clear removes the rows but keeps the schema, so the table holds only the rows of this
        ' fill and none from earlier ones.
        dsArtikelSng.Clear()

        ' As in subZusatzdatenLaden, constraint checks are suspended during Fill. They are checked
        ' again when EnforceConstraints is set back to True, which can throw ConstraintException.
        dsArtikelSng.EnforceConstraints = False
        intAnzahlArtikelSng = daArtikelSng.Fill(dsArtikelSng, "Artikel")
        dsArtikelSng.EnforceConstraints = True

        Return intAnzahlArtikelSng

    End Function

End Class
