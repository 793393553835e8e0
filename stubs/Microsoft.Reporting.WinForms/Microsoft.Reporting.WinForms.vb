' Stand-in for the Microsoft Report Viewer (Microsoft.Reporting.WinForms). No report is rendered:
' RefreshReport shows, in a read-only text box, the report's name and the rows of every data
' source it was given, then raises RenderingComplete.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Text
Imports System.Windows.Forms

Namespace Microsoft.Reporting.WinForms

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)
    End Class

    Public Class LocalReport
        Public Property ReportPath As String
        Public Property ReportEmbeddedResource As String
        Public Property EnableExternalImages As Boolean
        Public ReadOnly Property DataSources As New ReportDataSourceCollection
    End Class

    Public Class RenderingCompleteEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub RenderingCompleteEventHandler(sender As Object, e As RenderingCompleteEventArgs)

    Public Class ReportViewer
        Inherits Control

        Private ReadOnly _text As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill}

        Public Event RenderingComplete As RenderingCompleteEventHandler

        Public Sub New()
            Controls.Add(_text)
        End Sub

        ''' <summary>Docks the text box again once its window exists: Mono gives a new multiline box one line's height.</summary>
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            PerformLayout()
        End Sub

        Public Property LocalReport As New LocalReport

        ''' <summary>Drops the report definition and its data sources.</summary>
        Public Sub Reset()
            LocalReport = New LocalReport
            _text.Clear()
        End Sub

        Public Sub RefreshReport()
            Dim sb As New StringBuilder
            sb.AppendLine(If(String.IsNullOrEmpty(LocalReport.ReportPath), LocalReport.ReportEmbeddedResource, LocalReport.ReportPath))
            For Each source As ReportDataSource In LocalReport.DataSources
                sb.AppendLine()
                sb.AppendLine(source.Name)
                For Each row As Object In Rows(source.Value)
                    Dim cells As New List(Of String)
                    For Each p As PropertyDescriptor In TypeDescriptor.GetProperties(row)
                        cells.Add(p.Name & "=" & Convert.ToString(p.GetValue(row)))
                    Next
                    sb.AppendLine(String.Join(vbTab, cells))
                Next
            Next
            _text.Text = sb.ToString()
            RaiseEvent RenderingComplete(Me, New RenderingCompleteEventArgs)
        End Sub

        ' A DataTable or DataSet shows through its IListSource list, a BindingSource as itself.
        Private Shared Function Rows(value As Object) As IEnumerable
            If TypeOf value Is IListSource Then Return DirectCast(value, IListSource).GetList()
            If TypeOf value Is IEnumerable AndAlso Not TypeOf value Is String Then Return DirectCast(value, IEnumerable)
            If value Is Nothing Then Return New Object() {}
            Return New Object() {value}
        End Function

    End Class

End Namespace
