' Stands in for the ActiveX wrapper AxMSComctlLib and MSComctlLib (Microsoft Windows Common Controls 6):
' AxListView on ListView, AxStatusBar on StatusStrip, AxProgressBar on ProgressBar.
Imports System.Windows.Forms

Namespace MSComctlLib
    ' A list item; SubItems(i) is the text in column i+1 (columns are added as sub-items need them).
    Public Class ListItem
        Friend ReadOnly Item As ListViewItem
        Friend Sub New(item As ListViewItem)
            Me.Item = item : item.Tag = Me
        End Sub
        Public Property Text As String
            Get
                Return Item.Text
            End Get
            Set(v As String)
                Item.Text = v
            End Set
        End Property
        Public ReadOnly Property Key As String
            Get
                Return Item.Name
            End Get
        End Property
        Public Property SubItems(Index As Short) As String
            Get
                Return If(Index < Item.SubItems.Count, Item.SubItems(Index).Text, "")
            End Get
            Set(v As String)
                While Item.SubItems.Count <= Index : Item.SubItems.Add("") : End While
                Item.SubItems(Index).Text = v
                Dim lv = Item.ListView
                If lv IsNot Nothing Then
                    While lv.Columns.Count <= Index : lv.Columns.Add("", 100) : End While
                End If
            End Set
        End Property
    End Class

    Public Class ListItems
        Private ReadOnly lv As ListView
        Friend Sub New(lv As ListView)
            Me.lv = lv
        End Sub
        ' Key must be unique, as in the original control. Text may be a value or a recordset field.
        Public Function Add(Optional Index As Object = Nothing, Optional Key As Object = Nothing, Optional Text As Object = Nothing, Optional Icon As Object = Nothing, Optional SmallIcon As Object = Nothing) As ListItem
            Dim k = If(Key Is Nothing, "", CStr(Key))
            If k <> "" AndAlso lv.Items.ContainsKey(k) Then Throw New ArgumentException("Key is not unique in collection")
            Dim it As New ListViewItem(CStr(ValueOf(Text))) With {.Name = k}
            If Index Is Nothing Then lv.Items.Add(it) Else lv.Items.Insert(CInt(Index) - 1, it)
            If lv.Columns.Count = 0 Then lv.Columns.Add("", 100)
            Return New ListItem(it)
        End Function
        Public Sub Clear()
            lv.Items.Clear()
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return lv.Items.Count
            End Get
        End Property
        Friend Shared Function ValueOf(v As Object) As Object
            If v IsNot Nothing AndAlso Not TypeOf v Is IConvertible Then Return CallByName(v, "Value", CallType.Get)
            Return If(IsDBNull(v), "", v)
        End Function
    End Class

    Public Class Panel
        Friend ReadOnly Label As New ToolStripStatusLabel
        Public Property Text As String
            Get
                Return Label.Text
            End Get
            Set(v As String)
                Label.Text = v
            End Set
        End Property
    End Class
    Public Class Panels
        Private ReadOnly bar As StatusStrip, list As New List(Of Panel)
        Friend Sub New(bar As StatusStrip)
            Me.bar = bar
        End Sub
        ' 1-based; panels are added up to the one asked for.
        Default Public ReadOnly Property Item(Index As Object) As Panel
            Get
                While list.Count < CInt(Index)
                    list.Add(New Panel) : bar.Items.Add(list(list.Count - 1).Label)
                End While
                Return list(CInt(Index) - 1)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property
    End Class
End Namespace

Namespace AxMSComctlLib
    Public Class AxListView
        Inherits ListView
        Implements System.ComponentModel.ISupportInitialize
        Public Event DblClick As EventHandler
        Public ReadOnly Property ListItems As MSComctlLib.ListItems
        Public Sub New()
            View = View.Details : FullRowSelect = True : HideSelection = False : MultiSelect = False
            ListItems = New MSComctlLib.ListItems(Me)
        End Sub
        Public Property OcxState As AxHost.State
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public ReadOnly Property SelectedItem As MSComctlLib.ListItem
            Get
                Dim it = If(SelectedItems.Count > 0, SelectedItems(0), FocusedItem)
                Return If(it Is Nothing, Nothing, CType(it.Tag, MSComctlLib.ListItem))
            End Get
        End Property
        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick(Me, e)
        End Sub
    End Class

    Public Class AxStatusBar
        Inherits StatusStrip
        Implements System.ComponentModel.ISupportInitialize
        Public ReadOnly Property Panels As MSComctlLib.Panels
        Public Sub New()
            Panels = New MSComctlLib.Panels(Me)
        End Sub
        Public Property OcxState As AxHost.State
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class AxProgressBar
        Inherits ProgressBar
        Implements System.ComponentModel.ISupportInitialize
        Public Property OcxState As AxHost.State
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public Property Min As Single
            Get
                Return Minimum
            End Get
            Set(v As Single)
                Minimum = CInt(v)
            End Set
        End Property
        Public Property Max As Single
            Get
                Return Maximum
            End Get
            Set(v As Single)
                Maximum = CInt(v)
            End Set
        End Property
    End Class
End Namespace
