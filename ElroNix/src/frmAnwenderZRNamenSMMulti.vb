' A pick dialog that lists rows of the AnwenderZRNamen table from the shared dataset
' modDB.dsCrossRefZusatz in a grid, limited by an optional base filter and by a search term the
' user types. Choosing a row with the button, a double-click or Enter copies that row's columns
' into the ZRN_ properties, sets DialogResult to OK and closes the form, so the caller reads the
' properties after ShowDialog returns. Filtertext must be set before the form loads, because Load
' applies it to the binding source. Window size, position and each column's order and width are
' restored during Load and saved on every close.
Option Compare Text
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Microsoft.Reporting.WinForms
Public Class frmAnwenderZRNamenSMMulti

  ''' <summary>
  ''' Created in Load. The filter handlers and subUebertragen all work through it, and its Current
  ''' row is the selection that gets returned.
  ''' </summary>
  Dim bsZRN As BindingSource
  ''' <summary>
  ''' Base filter in DataView filter syntax, set by the caller. When it is empty, only the search
  ''' term filters. Otherwise the search condition is joined to it with And.
  ''' </summary>
  Property Filtertext As String
  ''' <summary>
  ''' Set only when reading settings fails. subSchreibenSettings then skips saving, so the zero size
  ''' written in the catch stays stored and the next Load skips the restore.
  ''' </summary>
  Dim bolSizeReset As Boolean = False

#Region "Klassenvariablen"
#Region "Properties"
  ''' <summary>
  ''' This property and the ones below are filled only by subUebertragen. After Cancel they keep
  ''' whatever values they held before.
  ''' </summary>
  Public Property ZRN_Kennung As String
    Get
      Return Me._ZRN_Kennung
    End Get
    Set(value As String)
      _ZRN_Kennung = value
    End Set
  End Property
  Public Property ZRN_Name As String
    Get
      Return Me._ZRN_Name
    End Get
    Set(value As String)
      _ZRN_Name = value
    End Set
  End Property
  Public Property ZRN_NameUG1 As String
    Get
      Return Me._ZRN_NameUG1
    End Get
    Set(value As String)
      _ZRN_NameUG1 = value
    End Set
  End Property
  Public Property ZRN_NameUG2 As String
    Get
      Return Me._ZRN_NameUG2
    End Get
    Set(value As String)
      _ZRN_NameUG2 = value
    End Set
  End Property
  Public Property ZRN_ReadStd As Boolean
    Get
      Return Me._ZRN_ReadStd
    End Get
    Set(value As Boolean)
      _ZRN_ReadStd = value
    End Set
  End Property
  Public Property ZRN_ReadAktiv As Boolean
    Get
      Return Me._ZRN_ReadAktiv
    End Get
    Set(value As Boolean)
      _ZRN_ReadAktiv = value
    End Set
  End Property
  Public Property ZRN_WriteStd As Boolean
    Get
      Return Me._ZRN_WriteStd
    End Get
    Set(value As Boolean)
      _ZRN_WriteStd = value
    End Set
  End Property
  Public Property ZRN_WriteAktiv As Boolean
    Get
      Return Me._ZRN_WriteAktiv
    End Get
    Set(value As Boolean)
      _ZRN_WriteAktiv = value
    End Set
  End Property
  Public Property ZRN_NewStd As Boolean
    Get
      Return Me._ZRN_NewStd
    End Get
    Set(value As Boolean)
      _ZRN_NewStd = value
    End Set
  End Property
  Public Property ZRN_NewAktiv As Boolean
    Get
      Return Me._ZRN_NewAktiv
    End Get
    Set(value As Boolean)
      _ZRN_NewAktiv = value
    End Set
  End Property
  Public Property ZRN_DeleteStd As Boolean
    Get
      Return Me._ZRN_DeleteStd
    End Get
    Set(value As Boolean)
      _ZRN_DeleteStd = value
    End Set
  End Property
  Public Property ZRN_DeleteAktiv As Boolean
    Get
      Return Me._ZRN_DeleteAktiv
    End Get
    Set(value As Boolean)
      _ZRN_DeleteAktiv = value
    End Set
  End Property
  Public Property ZRN_ExecuteStd As Boolean
    Get
      Return Me._ZRN_ExecuteStd
    End Get
    Set(value As Boolean)
      _ZRN_ExecuteStd = value
    End Set
  End Property
  Public Property ZRN_ExecuteAktiv As Boolean
    Get
      Return Me._ZRN_ExecuteAktiv
    End Get
    Set(value As Boolean)
      _ZRN_ExecuteAktiv = value
    End Set
  End Property
  Public Property ZRN_Beschreibung As String
    Get
      Return Me._ZRN_Beschreibung
    End Get
    Set(value As String)
      _ZRN_Beschreibung = value
    End Set
  End Property
  Public Property ZRN_Sperre As Boolean
    Get
      Return Me._ZRN_Sperre
    End Get
    Set(value As Boolean)
      _ZRN_Sperre = value
    End Set
  End Property
#End Region
#Region "Variables"
  ''' <summary>
  ''' Backing fields for the result properties. A database NULL arrives here as "" or False, never
  ''' as DBNull.
  ''' </summary>
  Private _ZRN_Kennung As String
  Private _ZRN_Name As String
  Private _ZRN_NameUG1 As String
  Private _ZRN_NameUG2 As String
  Private _ZRN_ReadStd As Boolean
  Private _ZRN_ReadAktiv As Boolean
  Private _ZRN_WriteStd As Boolean
  Private _ZRN_WriteAktiv As Boolean
  Private _ZRN_NewStd As Boolean
  Private _ZRN_NewAktiv As Boolean
  Private _ZRN_DeleteStd As Boolean
  Private _ZRN_DeleteAktiv As Boolean
  Private _ZRN_ExecuteStd As Boolean
  Private _ZRN_ExecuteAktiv As Boolean
  Private _ZRN_Beschreibung As String
  Private _ZRN_Sperre As Boolean
#End Region

#End Region

#Region "Form Load Events"
  ''' <summary>
  ''' The grid is bound and filtered before subLesenSettings runs, so the saved layout is applied to
  ''' the bound grid.
  ''' </summary>
  Private Sub frmAnwenderZRNamenSMMulti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    bsZRN = New BindingSource
    bsZRN.DataSource = modDB.dsCrossRefZusatz
    bsZRN.DataMember = "AnwenderZRNamen"
    With Me.dgvZRNamen
      .DataSource = bsZRN
      .SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End With
    ' An empty or Nothing filter shows every row of the table.
    bsZRN.Filter = Filtertext

    Call subLesenSettings()
    dgvZRNamen.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
    subControlStyle(Me, False, False)

  End Sub
  Private Sub frmAnwenderZRNamenSMMulti_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
    dgvZRNamen.Focus()
    dgvZRNamen.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
  End Sub
#End Region

#Region "Buttonevents"
  Private Sub btnUebernehmen_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click
    Call subUebertragen()

  End Sub
  ''' <summary>
  ''' bsZRN.Count counts only the rows that pass the current filter. When none is visible, nothing
  ''' is copied and the dialog stays open. If reading a column fails, the message is shown, the
  ''' properties filled so far keep their new values, and the dialog stays open. Example: a row with
  ''' ZRNameUG2 NULL and Sperre True gives ZRN_NameUG2 = "" and ZRN_Sperre = True.
  ''' </summary>
  Sub subUebertragen()
    Try

      If (bsZRN.Count > 0) Then

        ZRN_Kennung = If(Not IsDBNull(bsZRN.Current("ZRKennung")), bsZRN.Current("ZRKennung"), "")
        ZRN_Name = If(Not IsDBNull(bsZRN.Current("ZRName")), bsZRN.Current("ZRName"), "")
        ZRN_NameUG1 = If(Not IsDBNull(bsZRN.Current("ZRNameUG1")), bsZRN.Current("ZRNameUG1"), "")
        ZRN_NameUG2 = If(Not IsDBNull(bsZRN.Current("ZRNameUG2")), bsZRN.Current("ZRNameUG2"), "")
        ZRN_ReadStd = If(Not IsDBNull(bsZRN.Current("ZRReadStd")), bsZRN.Current("ZRReadStd"), False)
        ZRN_ReadAktiv = If(Not IsDBNull(bsZRN.Current("ZRReadAktiv")), bsZRN.Current("ZRReadAktiv"), False)
        ZRN_WriteStd = If(Not IsDBNull(bsZRN.Current("ZRWriteStd")), bsZRN.Current("ZRWriteStd"), False)
        ZRN_WriteAktiv = If(Not IsDBNull(bsZRN.Current("ZRWriteAktiv")), bsZRN.Current("ZRWriteAktiv"), False)
        ZRN_NewStd = If(Not IsDBNull(bsZRN.Current("ZRNewStd")), bsZRN.Current("ZRNewStd"), False)
        ZRN_NewAktiv = If(Not IsDBNull(bsZRN.Current("ZRNewAktiv")), bsZRN.Current("ZRNewAktiv"), False)
        ZRN_DeleteStd = If(Not IsDBNull(bsZRN.Current("ZRDeleteStd")), bsZRN.Current("ZRDeleteStd"), False)
        ZRN_DeleteAktiv = If(Not IsDBNull(bsZRN.Current("ZRDeleteAktiv")), bsZRN.Current("ZRDeleteAktiv"), False)
        ZRN_ExecuteStd = If(Not IsDBNull(bsZRN.Current("ZRExecuteStd")), bsZRN.Current("ZRExecuteStd"), False)
        ZRN_ExecuteAktiv = If(Not IsDBNull(bsZRN.Current("ZRExecuteAktiv")), bsZRN.Current("ZRExecuteAktiv"), False)
        ZRN_Beschreibung = If(Not IsDBNull(bsZRN.Current("Beschreibung")), bsZRN.Current("Beschreibung"), "")
        ZRN_Sperre = If(Not IsDBNull(bsZRN.Current("Sperre")), bsZRN.Current("Sperre"), False)

        ' Setting DialogResult on a modal form already ends it. Closing also raises FormClosed,
        ' which saves the layout.
        DialogResult = DialogResult.OK
        Me.Close()

      End If

    Catch ex As Exception
      MessageBox.Show(ex.Message)
    End Try
  End Sub
  Private Sub dgvZRNamen_DoubleClick(sender As Object, e As EventArgs) Handles dgvZRNamen.DoubleClick
    ' Only this path tells the user the grid is empty. The button and the Enter key silently do
    ' nothing in that case.
    If bsZRN.Count = 0 Then
      fctLeeresDGV("Zugriffsrechte")
    Else
      Call subUebertragen()
    End If
  End Sub
  ''' <summary>
  ''' Leaves the ZRN_ properties untouched, so the caller must check DialogResult before reading
  ''' them.
  ''' </summary>
  Private Sub btnSchliessen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
    DialogResult = DialogResult.Cancel
    Me.Close()
  End Sub
  Private Sub dgvZRNamen_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvZRNamen.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' Marking the key handled stops the grid's default Enter move to the next row, so the row
      ' the user had selected is the one copied.
      e.Handled = True
      Call subUebertragen()
    End If
  End Sub

#End Region
#Region "Settings"
  ''' <summary>
  ''' The column layout is stored as "name:displayIndex:width" entries joined by ";". For example,
  ''' "ZRName:0:150;ZRKennung:1:80" puts ZRName first at 150 pixels wide. A stored width is applied
  ''' only to columns with no automatic sizing. An unknown column name, a malformed entry or a
  ''' missing string throws, and the catch handles it.
  ''' </summary>
  Sub subLesenSettings()
    Dim strHelp As String
    Dim strHelparr() As String
    Try

      Dim s As Size = fctReadSize("frmAnwZRNamenSMMulti_Size", "A"c, Nothing)
      ' A 0x0 size counts as empty. That is the value the catch writes, so after one failure the
      ' restore is skipped.
      If Not s.IsEmpty Then
        Me.Size = fctReadSize("frmAnwZRNamenSMMulti_Size", "A"c, Nothing)
        Me.Location = fctReadPoint("frmAnwZRNamenSMMulti_Location", "A"c, Nothing)
        strHelp = Nothing

        strHelp = fctReadString("frmAnwZRNamenSMMulti_dgvZRNamen_SI", "A"c, Nothing)

        For Each strHelp1 In strHelp.Split(";"c)
          strHelparr = strHelp1.Split(":"c)
          ' Indexing Columns by name returns Nothing for a name the grid lacks, and the With block
          ' then throws.
          With dgvZRNamen.Columns(strHelparr(0))
            ' The text parts are converted to Integer implicitly. A non-numeric part throws.
            .DisplayIndex = strHelparr(1)
            If (.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet) Or (.AutoSizeMode = DataGridViewAutoSizeColumnMode.None) Then
              .Width = strHelparr(2)
            End If
          End With
        Next
      End If

    Catch ex As Exception

      Dim msg() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}
      fctShowMessageError(msg, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)

      ' Storing an empty size here disables the restore on later loads, and bolSizeReset stops
      ' this session's close from overwriting it.
      Call subWriteSize("frmAnwZRNamenSMMulti_Size", New Size(0, 0), "A"c, Nothing)
      bolSizeReset = True

    End Try

  End Sub
  ''' <summary>
  ''' Writes the same format that subLesenSettings reads, so the two must stay in step.
  ''' </summary>
  Sub subSchreibenSettings()

    Try

      If bolSizeReset Then
        ' Exit Try jumps past the writes to the end of the block.
        Exit Try
      End If

      Dim intI As Integer
      Dim strHelp As System.Text.StringBuilder

      Call subWriteSize("frmAnwZRNamenSMMulti_Size", Me.Size, "A"c, Nothing)
      Call subWritePoint("frmAnwZRNamenSMMulti_Location", Me.Location, "A"c, Nothing)

      intI = 0
      Dim c As DataGridViewColumn

      strHelp = New System.Text.StringBuilder(2000)
      intI = 0
      ' intI counts columns only so that ";" goes between entries and not before the first one.
      For Each c In dgvZRNamen.Columns
        intI = intI + 1
        If intI <> 1 Then
          strHelp.Append(";")
        End If
        strHelp.Append(c.Name.ToString & ":" & c.DisplayIndex.ToString & ":" & c.Width.ToString)
      Next

      Call subWriteString("frmAnwZRNamenSMMulti_dgvZRNamen_SI", strHelp.ToString, "A"c, Nothing)


    Catch ex As Exception
      Dim msg() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}
      fctShowMessageError(msg, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
    End Try


  End Sub
  ''' <summary>
  ''' Runs on every close, whether the user chose OK or Cancel.
  ''' </summary>
  Private Sub frmAnwenderZRNamenSMMulti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    Call subSchreibenSettings()
  End Sub

#End Region

  ''' <summary>
  ''' Clearing the box raises TextChanged when it held text, and that handler rebuilds the filter
  ''' with an empty search term. The base filter set here is final only when the box was already
  ''' empty.
  ''' </summary>
  Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
    bsZRN.Filter = Filtertext
    txbSuchbegriff.Text = ""
  End Sub

  ''' <summary>
  ''' Example: with Filtertext "Sperre = 0", the result is "Sperre = 0 And (…)", where the search
  ''' condition from fctCreateFilterText is wrapped in parentheses. An invalid expression raises an
  ''' error in the Filter setter, and the message is shown.
  ''' </summary>
  Private Sub txbSuchbegriff_TextChanged(sender As Object, e As EventArgs) Handles txbSuchbegriff.TextChanged
    Try
      If Filtertext = "" Then
        bsZRN.Filter = "(" & fctCreateFilterText(dgvZRNamen, txbSuchbegriff.Text) & ")"
      Else
        bsZRN.Filter = Filtertext & " And (" & fctCreateFilterText(dgvZRNamen, txbSuchbegriff.Text) & ")"
      End If

    Catch ex As Exception
      MessageBox.Show(ex.Message)
    End Try
  End Sub
End Class
