' Stands in for the ActiveX wrapper AxMSFlexGridLib (Microsoft FlexGrid Control) on DataGridView.
' The grid's cells are all rows/columns, the first FixedRows/FixedCols shown as fixed (header) cells.
' The code calls both the wrapper's accessor methods (set_TextMatrix(r, c, v)) and VB6 property syntax
' (TextMatrix(r, c) = v), so the methods live in a base class and the properties in the class itself.
Imports System.Drawing
Imports System.Windows.Forms

Namespace AxMSFlexGridLib
    Public Class AxMSFlexGridBase
        Inherits DataGridView
        Private Const TwipsPerPixel = 15
        Private Shared ReadOnly Align As DataGridViewContentAlignment() = {
            DataGridViewContentAlignment.TopLeft, DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.BottomLeft,
            DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.BottomCenter,
            DataGridViewContentAlignment.TopRight, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.BottomRight,
            DataGridViewContentAlignment.MiddleLeft}
        Public Event ClickEvent As EventHandler
        Public Event DblClick As EventHandler
        Private _fixedRows As Integer = 1, _fixedCols As Integer = 1

        Public Sub New()
            AllowUserToAddRows = False : AllowUserToDeleteRows = False : AllowUserToResizeRows = False
            Me.ReadOnly = True : RowHeadersVisible = False : ColumnHeadersVisible = False : MultiSelect = False
            ColumnCount = 2 : MyBase.Rows.Add(2)
            StyleFixed()
        End Sub
        ' The designer's saved ActiveX state is accepted; its contents are not read.
        Public Property OcxState As AxHost.State

        Public Shadows Property Rows As Integer
            Get
                Return MyBase.Rows.Count
            End Get
            Set(v As Integer)
                RowCount = v : StyleFixed()
            End Set
        End Property
        Public Property Cols As Integer
            Get
                Return ColumnCount
            End Get
            Set(v As Integer)
                ColumnCount = v : StyleFixed()
            End Set
        End Property
        Public Property FixedRows As Integer
            Get
                Return _fixedRows
            End Get
            Set(v As Integer)
                _fixedRows = v : StyleFixed()
            End Set
        End Property
        Public Property FixedCols As Integer
            Get
                Return _fixedCols
            End Get
            Set(v As Integer)
                _fixedCols = v : StyleFixed()
            End Set
        End Property
        ' The current row (the one clicked); the first movable row when none is current.
        Public Property Row As Integer
            Get
                Return If(CurrentCell Is Nothing, _fixedRows, CurrentCell.RowIndex)
            End Get
            Set(v As Integer)
                CurrentCell = MyBase.Rows(v).Cells(If(CurrentCell Is Nothing, Math.Min(_fixedCols, ColumnCount - 1), CurrentCell.ColumnIndex))
            End Set
        End Property

        Private Sub StyleFixed()
            For Each c As DataGridViewColumn In Columns
                c.SortMode = DataGridViewColumnSortMode.NotSortable
                c.DefaultCellStyle.BackColor = If(c.Index < _fixedCols, SystemColors.Control, Color.Empty)
            Next
            For Each r As DataGridViewRow In MyBase.Rows
                r.DefaultCellStyle.BackColor = If(r.Index < _fixedRows, SystemColors.Control, Color.Empty)
            Next
        End Sub

        Public Sub Clear()
            For Each r As DataGridViewRow In MyBase.Rows
                For Each c As DataGridViewCell In r.Cells : c.Value = Nothing : Next
            Next
        End Sub

        Public Function get_TextMatrix(Row As Integer, Col As Integer) As String
            Return CStr(If(MyBase.Rows(Row).Cells(Col).Value, ""))
        End Function
        Public Sub set_TextMatrix(Row As Integer, Col As Integer, Value As String)
            MyBase.Rows(Row).Cells(Col).Value = Value
        End Sub
        ' Widths are in twips; a column narrower than a pixel is hidden.
        Public Function get_ColWidth(Index As Integer) As Integer
            Return If(Columns(Index).Visible, Columns(Index).Width * TwipsPerPixel, 0)
        End Function
        Public Sub set_ColWidth(Index As Integer, Value As Integer)
            Dim px = Value \ TwipsPerPixel
            Columns(Index).Visible = px > 0
            Columns(Index).Width = Math.Max(Columns(Index).MinimumWidth, px)
        End Sub
        ' flexAlignLeftTop = 0 … flexAlignRightBottom = 8, flexAlignGeneral = 9.
        Public Function get_ColAlignment(Index As Integer) As Short
            Return CShort(Array.IndexOf(Align, Columns(Index).DefaultCellStyle.Alignment))
        End Function
        Public Sub set_ColAlignment(Index As Integer, Value As Short)
            Columns(Index).DefaultCellStyle.Alignment = Align(Value)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ClickEvent(Me, e)
        End Sub
        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick(Me, e)
        End Sub
    End Class

    Public Class AxMSFlexGrid
        Inherits AxMSFlexGridBase
        Public Property TextMatrix(Row As Integer, Col As Integer) As String
            Get
                Return get_TextMatrix(Row, Col)
            End Get
            Set(v As String)
                set_TextMatrix(Row, Col, v)
            End Set
        End Property
        Public Property ColWidth(Index As Integer) As Integer
            Get
                Return get_ColWidth(Index)
            End Get
            Set(v As Integer)
                set_ColWidth(Index, v)
            End Set
        End Property
        Public Property ColAlignment(Index As Integer) As Short
            Get
                Return get_ColAlignment(Index)
            End Get
            Set(v As Short)
                set_ColAlignment(Index, v)
            End Set
        End Property
    End Class
End Namespace
