' Stand-in for the Report Viewer control (Microsoft.Reporting.WinForms.ReportViewer and its
' LocalReport), which no registry here serves and which would not run under Mono. It keeps only
' what frmReport1 and frmHisReport call. It reads the loaded report definition's DataSets (with
' their Fields) and ReportParameters, refuses a parameter or a data source the definition does not
' declare, and shows the parameters' values in a line and the data source's rows in a grid under
' the fields that the definition's body binds (each Fields!X.Value in its Tablix cells or chart, in
' the body's order; none when it binds none), instead of laying out the report or drawing a chart.
Imports System.IO

Namespace Global.Microsoft.Reporting.WinForms

    Public Enum ZoomMode
        FullPage
        PageWidth
    End Enum

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class ReportParameter
        Public Property Name As String
        Public Property Values As New List(Of String)

        Public Sub New(ByVal Name As String, ByVal Value As String)
            Me.Name = Name
            Values.Add(Value)
        End Sub

        Public Sub New(ByVal Name As String, ByVal Values() As String)
            Me.Name = Name
            Me.Values.AddRange(Values)
        End Sub
    End Class

    Public Class LocalReport
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Public Property ReportEmbeddedResource As String
        ' DataSet name -> its fields (Field Name, DataField), from the loaded definition.
        Friend DataSets As New Dictionary(Of String, List(Of KeyValuePair(Of String, String)))
        Friend Declared As New List(Of String)
        ' Field names that the body's expressions name, in order.
        Friend Bound As New List(Of String)
        Friend Parameters As New List(Of ReportParameter)

        Public Sub LoadReportDefinition(ByVal Definition As TextReader)
            Dim Doc As XDocument = XDocument.Load(Definition)
            DataSets.Clear()
            Declared.Clear()
            Parameters.Clear()
            Bound = Text.RegularExpressions.Regex.Matches(Doc.Descendants().First(Function(x) x.Name.LocalName = "Body").ToString, "Fields!(\w+)\.Value").Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Groups(1).Value).Distinct.ToList
            For Each DS In Doc.Descendants().Where(Function(x) x.Name.LocalName = "DataSet")
                DataSets(DS.Attribute("Name").Value) = DS.Descendants().Where(Function(x) x.Name.LocalName = "Field").Select(Function(f) New KeyValuePair(Of String, String)(f.Attribute("Name").Value, f.Elements().First(Function(x) x.Name.LocalName = "DataField").Value)).ToList
            Next
            Declared.AddRange(Doc.Descendants().Where(Function(x) x.Name.LocalName = "ReportParameter").Select(Function(p) p.Attribute("Name").Value))
        End Sub

        Public Sub SetParameters(ByVal Params As IEnumerable(Of ReportParameter))
            For Each P In Params
                If Not Declared.Contains(P.Name) Then
                    Throw New ArgumentException("An attempt was made to set a report parameter '" & P.Name & "' that is not defined in this report.")
                End If
                Parameters.RemoveAll(Function(x) x.Name = P.Name)
                Parameters.Add(P)
            Next
        End Sub
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Public Property ZoomMode As ZoomMode
        Public Property LocalReport As New LocalReport
        Private ParamLine As New Label With {.Dock = DockStyle.Top, .Height = 24}
        Private Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

        Public Sub New()
            Controls.Add(Grid)
            Controls.Add(ParamLine)
        End Sub

        Public Sub Reset()
            LocalReport = New LocalReport
            ParamLine.Text = ""
            Grid.Columns.Clear()
        End Sub

        Public Sub RefreshReport()
            ParamLine.Text = String.Join("   ", LocalReport.Parameters.Select(Function(p) p.Name & ": " & String.Join(", ", p.Values)))
            Grid.Columns.Clear()
            For Each Source In LocalReport.DataSources
                If Not LocalReport.DataSets.ContainsKey(Source.Name) Then
                    Throw New InvalidOperationException("The data source '" & Source.Name & "' matches no DataSet of the report definition.")
                End If
                Dim DT As DataTable = TryCast(Source.Value, DataTable)
                If DT Is Nothing Then Continue For
                ' Fields the body does not bind or the rows don't carry stay out of the grid.
                Dim Fields = LocalReport.DataSets(Source.Name).Where(Function(f) LocalReport.Bound.Contains(f.Key) AndAlso DT.Columns.Contains(f.Value)).OrderBy(Function(f) LocalReport.Bound.IndexOf(f.Key)).ToList
                If Fields.Count = 0 Then Continue For
                For Each F In Fields
                    Grid.Columns.Add(F.Key, F.Key)
                Next
                For Each Row As DataRow In DT.Rows
                    Grid.Rows.Add(Fields.Select(Function(f) Row(f.Value)).ToArray)
                Next
                Grid.AutoResizeColumns()
            Next
        End Sub
    End Class

End Namespace
