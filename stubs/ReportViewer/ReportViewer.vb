' Stand-in for the Microsoft ReportViewer control (local reports), which can't be had here: it
' renders no report design. With only the members that ElroNix's repLagerSng and repLagerMulti
' call, written from those callers, RefreshReport lists the report's parameters and every row
' of its data sources as plain text, one line each, so that the report's data can be read. The
' same text is the control's Text.

Public Enum ProcessingMode
    Local = 0
End Enum

Public Class ReportParameter
    Friend ReadOnly Name, Value As String

    Public Sub New(name As String, value As String)
        Me.Name = name
        Me.Value = value
    End Sub
End Class

Public Class ReportDataSource
    Public Property Name As String
    ''' <summary>A DataTable, DataView, BindingSource or any other list of rows.</summary>
    Public Property Value As Object
End Class

Public Class LocalReport
    Friend ReadOnly Parameters As New List(Of ReportParameter)

    Public ReadOnly Property DataSources As New Collection(Of ReportDataSource)
    Public Property ReportEmbeddedResource As String

    ''' <summary>Sets the given parameters; one set again under its name replaces the old value.</summary>
    Public Sub SetParameters(parameters As IEnumerable(Of ReportParameter))
        For Each p In parameters
            Me.Parameters.RemoveAll(Function(old) old.Name = p.Name)
            Me.Parameters.Add(p)
        Next
    End Sub
End Class

Public Class ReportViewer
    Inherits UserControl

    Private ReadOnly _list As New ListBox With {.Name = "lstReport", .Dock = DockStyle.Fill, .HorizontalScrollbar = True,
                                                .IntegralHeight = False}

    Public Sub New()
        Controls.Add(_list)
    End Sub

    Private _report As New LocalReport

    Public ReadOnly Property LocalReport As LocalReport
        Get
            Return _report
        End Get
    End Property

    Public Property ProcessingMode As ProcessingMode

    ''' <summary>Drops the report, its data sources and parameters, and clears the list.</summary>
    Public Sub Reset()
        _report = New LocalReport
        _list.Items.Clear()
        Text = ""
    End Sub

    ''' <summary>Lists the report name, its parameters, then per data source its columns and rows.</summary>
    Public Sub RefreshReport()
        Dim lines As New List(Of String) From {"Report: " & LocalReport.ReportEmbeddedResource}
        For Each p In LocalReport.Parameters
            lines.Add(p.Name & " = " & p.Value)
        Next
        For Each ds In LocalReport.DataSources
            lines.Add("")
            lines.Add("Daten: " & ds.Name)
            Dim rows = If(TypeOf ds.Value Is IListSource, CType(ds.Value, IListSource).GetList(), TryCast(ds.Value, IEnumerable))
            If rows Is Nothing OrElse TypeOf ds.Value Is String Then Continue For
            ' A DataView or BindingSource names its columns even without rows.
            Dim cols = If(TypeOf rows Is ITypedList, CType(rows, ITypedList).GetItemProperties(Nothing), Nothing)
            If cols IsNot Nothing Then lines.Add(Row(cols, Nothing))
            For Each item In rows
                If cols Is Nothing Then cols = TypeDescriptor.GetProperties(item) : lines.Add(Row(cols, Nothing))
                lines.Add(Row(cols, item))
            Next
        Next
        _list.BeginUpdate()
        _list.Items.Clear()
        _list.Items.AddRange(lines.ToArray())
        _list.EndUpdate()
        Text = String.Join(Environment.NewLine, lines)
    End Sub

    ' The column names when item is Nothing, else the item's values.
    Private Shared Function Row(cols As PropertyDescriptorCollection, item As Object) As String
        Return String.Join(" | ", cols.Cast(Of PropertyDescriptor).Select(
            Function(c) If(item Is Nothing, c.Name, Convert.ToString(c.GetValue(item)))))
    End Function
End Class
