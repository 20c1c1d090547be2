' Stands in for CrystalDecisions.Windows.Forms.CrystalReportViewer: shows the report's texts and its data in a grid.
Imports System.Drawing
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms
    Public Enum ToolPanelViewType
        None = 0 : GroupTree = 1 : ParameterPanel = 2
    End Enum

    Public Class CrystalReportViewer
        Inherits UserControl
        Private ReadOnly texts As New FlowLayoutPanel With {.Name = "Texts", .Dock = DockStyle.Top, .AutoSize = True, .FlowDirection = FlowDirection.TopDown}
        Private ReadOnly tableList As New ComboBox With {.Name = "TableList", .Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}
        Private ReadOnly grid As New DataGridView With {.Name = "Grid", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private src As Object
        Public Property ActiveViewIndex As Integer
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowCopyButton As Boolean = True
        Public Property ShowExportButton As Boolean = True
        Public Property ShowGroupTreeButton As Boolean = True
        Public Property ShowLogo As Boolean = True
        Public Property ShowParameterPanelButton As Boolean = True
        Public Property ToolPanelView As ToolPanelViewType

        Public Sub New()
            Controls.Add(grid) : Controls.Add(tableList) : Controls.Add(texts)
            AddHandler tableList.SelectedIndexChanged, Sub() grid.DataSource = Report?.Database.Tables(CStr(tableList.SelectedItem)).Data
        End Sub

        Public Property ReportSource As Object
            Get
                Return src
            End Get
            Set(value As Object)
                src = If(TypeOf value Is ReportSource.ICachedReport, CType(value, ReportSource.ICachedReport).CreateReport(), value)
                ShowReport()
            End Set
        End Property
        Private ReadOnly Property Report As ReportDocument
            Get
                Return TryCast(src, ReportDocument)
            End Get
        End Property

        Private Sub ShowReport()
            texts.Controls.Clear() : tableList.Items.Clear() : grid.DataSource = Nothing
            If Report Is Nothing Then Return
            For Each o In Report.ReportDefinition.ReportObjects
                If o.Text <> "" Then texts.Controls.Add(New Label With {.Name = o.Name, .Text = o.Text, .AutoSize = True})
            Next
            For Each t In Report.Database.Tables : tableList.Items.Add(t.Name) : Next
            tableList.Visible = tableList.Items.Count > 1
            ' The grid opens on the table with the most rows (the report's body); the list switches tables.
            Dim best = -1, most = -1
            For i = 0 To Report.Database.Tables.Count - 1
                Dim d = Report.Database.Tables(i).Data
                If d IsNot Nothing AndAlso d.Rows.Count > most Then best = i : most = d.Rows.Count
            Next
            tableList.SelectedIndex = best
        End Sub
        Public Overrides Sub Refresh()
            ShowReport()
            MyBase.Refresh()
        End Sub

        Public Sub PrintReport()
            Report?.PrintToPrinter(1, False, 0, 0)
        End Sub
        Public Sub Zoom(ZoomLevel As Integer)
            Font = New Font(Font.FontFamily, 8.25F * ZoomLevel / 100)
        End Sub
        ' The plain rendering is one page.
        Public Sub ShowFirstPage()
        End Sub
        Public Sub ShowLastPage()
        End Sub
        Public Function GetCurrentPageNumber() As Integer
            Return 1
        End Function
    End Class
End Namespace
