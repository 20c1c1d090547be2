' Stands in for the ActiveX wrapper AxMSDataListLib (Microsoft DataList Controls 6): AxDataCombo on ComboBox,
' AxDataList on ListBox, each filled from an ADO recordset (RowSource): ListField is shown, BoundColumn is the
' key (BoundText). The recordset is read late-bound (Fields, EOF, MoveFirst, MoveNext). Where ListField or
' BoundColumn is not set (the original kept them in the designer's binary OcxState, which is not read), the
' key is the recordset's first field and the text its second (the first when it has one).
Imports System.Windows.Forms

Namespace AxMSDataListLib
    Public Class DDataComboEvents_ClickEvent
        Public area As Short
        Public Sub New(area As Short)
            Me.area = area
        End Sub
    End Class
    Public Delegate Sub DDataComboEvents_ClickEventHandler(sender As Object, e As DDataComboEvents_ClickEvent)

    ' The rows of a RowSource: keys (BoundColumn) and texts (ListField).
    Friend Class BoundRows
        Public Source As Object, ListField As String = "", BoundColumn As String = ""
        Public ReadOnly Keys As New List(Of String), Texts As New List(Of String)
        Public Sub Load()
            Keys.Clear() : Texts.Clear()
            If Source Is Nothing Then Return
            Dim rs = Source, flds As Object = rs.Fields
            Dim n As Integer = flds.Count
            If n = 0 Then Return
            Dim bc = If(BoundColumn = "", CStr(flds(0).Name), BoundColumn)
            Dim lf = If(ListField = "", CStr(flds(If(n > 1, 1, 0)).Name), ListField)
            If rs.BOF AndAlso rs.EOF Then Return
            rs.MoveFirst()
            Do Until rs.EOF
                flds = rs.Fields
                Keys.Add(Str(flds(bc).Value)) : Texts.Add(Str(flds(lf).Value))
                rs.MoveNext()
            Loop
            rs.MoveFirst()
        End Sub
        Public Shared Function Str(v As Object) As String
            Return If(v Is Nothing OrElse IsDBNull(v), "", CStr(v))
        End Function
    End Class

    Public Class AxDataCombo
        Inherits ComboBox
        Implements System.ComponentModel.ISupportInitialize
        Private ReadOnly rows As New BoundRows
        Private boundValue As String
        Public Event Change As EventHandler
        Public Event ClickEvent As DDataComboEvents_ClickEventHandler
        Public Property OcxState As AxHost.State
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Property RowSource As Object
            Get
                Return rows.Source
            End Get
            Set(v As Object)
                rows.Source = v : Fill()
            End Set
        End Property
        Public Property ListField As String
            Get
                Return rows.ListField
            End Get
            Set(v As String)
                rows.ListField = v : Fill()
            End Set
        End Property
        Public Property BoundColumn As String
            Get
                Return rows.BoundColumn
            End Get
            Set(v As String)
                rows.BoundColumn = v : Fill()
            End Set
        End Property
        Private Sub Fill()
            Dim keep = Text
            rows.Load()
            Items.Clear() : Items.AddRange(rows.Texts.ToArray())
            If boundValue IsNot Nothing Then BoundText = boundValue Else Text = keep
        End Sub

        ' The key of the item shown; setting it shows the item with that key (or nothing).
        Public Property BoundText As String
            Get
                Dim i = If(SelectedIndex >= 0, SelectedIndex, FindStringExact(Text))
                Return If(i >= 0 AndAlso i < rows.Keys.Count, rows.Keys(i), "")
            End Get
            Set(v As String)
                boundValue = BoundRows.Str(v)
                Dim i = rows.Keys.IndexOf(boundValue)
                SelectedIndex = i
                If i < 0 Then Text = ""
            End Set
        End Property
        Public Property CtlText As String
            Get
                Return Text
            End Get
            Set(v As String)
                Text = v
            End Set
        End Property
        Public Property defText As String
            Get
                Return Text
            End Get
            Set(v As String)
                Text = v
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent Change(Me, e)
        End Sub
        Protected Overrides Sub OnSelectionChangeCommitted(e As EventArgs)
            MyBase.OnSelectionChangeCommitted(e)
            boundValue = Nothing
            RaiseEvent ClickEvent(Me, New DDataComboEvents_ClickEvent(2))
        End Sub
    End Class

    Public Class AxDataList
        Inherits ListBox
        Implements System.ComponentModel.ISupportInitialize
        Private ReadOnly rows As New BoundRows
        Public Event DblClick As EventHandler
        Public Property OcxState As AxHost.State
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Property RowSource As Object
            Get
                Return rows.Source
            End Get
            Set(v As Object)
                rows.Source = v : Fill()
            End Set
        End Property
        Public Property ListField As String
            Get
                Return rows.ListField
            End Get
            Set(v As String)
                rows.ListField = v : Fill()
            End Set
        End Property
        Public Property BoundColumn As String
            Get
                Return rows.BoundColumn
            End Get
            Set(v As String)
                rows.BoundColumn = v : Fill()
            End Set
        End Property
        Private Sub Fill()
            rows.Load()
            Items.Clear() : Items.AddRange(rows.Texts.ToArray())
        End Sub
        ' Re-reads the RowSource (the base constructor calls this before the fields are set).
        Public Overrides Sub Refresh()
            If rows IsNot Nothing Then Fill()
            MyBase.Refresh()
        End Sub

        Public Property BoundText As String
            Get
                Return If(SelectedIndex >= 0, rows.Keys(SelectedIndex), "")
            End Get
            Set(v As String)
                SelectedIndex = rows.Keys.IndexOf(BoundRows.Str(v))
            End Set
        End Property
        Public Property CtlText As String
            Get
                Return If(SelectedIndex >= 0, rows.Texts(SelectedIndex), "")
            End Get
            Set(v As String)
                SelectedIndex = rows.Texts.IndexOf(v)
            End Set
        End Property
        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick(Me, e)
        End Sub
    End Class
End Namespace
