' Stands in for Microsoft.VisualBasic.Compatibility.VB6 (the VB6 support library): the members the code calls.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Text

Namespace Microsoft.VisualBasic.Compatibility.VB6
    <HideModuleName()> Public Module Support
        Private Const TwipsPerInch As Double = 1440

        Private Function Dpi(x As Boolean) As Double
            Using g = Graphics.FromHwnd(IntPtr.Zero)
                Return If(x, g.DpiX, g.DpiY)
            End Using
        End Function
        Public ReadOnly Property TwipsPerPixelX As Single
            Get
                Return CSng(TwipsPerInch / Dpi(True))
            End Get
        End Property
        Public ReadOnly Property TwipsPerPixelY As Single
            Get
                Return CSng(TwipsPerInch / Dpi(False))
            End Get
        End Property
        Public Function TwipsToPixelsX(X As Double) As Double
            Return X / TwipsPerPixelX
        End Function
        Public Function TwipsToPixelsY(Y As Double) As Double
            Return Y / TwipsPerPixelY
        End Function
        Public Function PixelsToTwipsX(X As Double) As Double
            Return X * TwipsPerPixelX
        End Function
        Public Function PixelsToTwipsY(Y As Double) As Double
            Return Y * TwipsPerPixelY
        End Function

        ' App.Path: the folder of the running program.
        Public ReadOnly Property GetPath As String
            Get
                Return IO.Path.GetDirectoryName(Application.ExecutablePath)
            End Get
        End Property

        Public Function CopyArray(Src As Array) As Array
            If Src Is Nothing Then Return Nothing
            Return CType(Src.Clone(), Array)
        End Function

        Public Function FontChangeSize(CurrentFont As Font, Size As Single) As Font
            Return New Font(CurrentFont.FontFamily, Size, CurrentFont.Style, GraphicsUnit.Point)
        End Function

        Public Sub ShowForm(Form As Form, Optional Modal As Integer = 0, Optional OwnerForm As Form = Nothing)
            If Modal = 1 Then Form.ShowDialog(OwnerForm) Else Form.Show(OwnerForm)
        End Sub

        ' ItemData of a list/combo item added as a ListBoxItem.
        Public Function GetItemData(Ctl As Control, Index As Integer) As Integer
            Dim items As IList = If(TypeOf Ctl Is ComboBox, CType(CType(Ctl, ComboBox).Items, IList), CType(CType(Ctl, ListBox).Items, IList))
            Dim it = TryCast(items(Index), ListBoxItem)
            Return If(it Is Nothing, 0, it.ItemData)
        End Function

        ' VB6 Format: named and token date formats (m/mm is month, n/nn minutes, m after h minutes), numbers by pattern.
        Public Function Format(Expression As Object, Optional Style As String = "", Optional DayOfWeek As FirstDayOfWeek = FirstDayOfWeek.Sunday, Optional WeekOfYear As FirstWeekOfYear = FirstWeekOfYear.Jan1) As String
            If Expression Is Nothing OrElse IsDBNull(Expression) Then Return ""
            If TypeOf Expression Is Date Then Return FormatDate(CDate(Expression), Style, DayOfWeek, WeekOfYear)
            If Style = "" Then Return CStr(Expression)
            If TypeOf Expression Is String AndAlso Not IsNumeric(Expression) Then
                If IsDate(Expression) Then Return FormatDate(CDate(Expression), Style, DayOfWeek, WeekOfYear)
                Return CStr(Expression)
            End If
            If IsNumeric(Expression) Then Return Strings.Format(CDbl(Expression), Style)
            Return Strings.Format(Expression, Style)
        End Function

        Private Function FormatDate(d As Date, Style As String, fdw As FirstDayOfWeek, fwy As FirstWeekOfYear) As String
            Select Case LCase(Style)
                Case "", "general date" : Return If(d.TimeOfDay.Ticks = 0, d.ToShortDateString(), If(d.Date = #12/30/1899#, d.ToLongTimeString(), d.ToShortDateString() & " " & d.ToLongTimeString()))
                Case "short date" : Return d.ToShortDateString()
                Case "long date" : Return d.ToLongDateString()
                Case "medium date" : Return d.ToString("dd-MMM-yy")
                Case "long time", "medium time" : Return d.ToLongTimeString()
                Case "short time" : Return d.ToString("HH:mm")
            End Select
            Dim sb As New StringBuilder, i = 0, afterHour = False
            Dim ampm = Style.IndexOf("AM/PM", StringComparison.OrdinalIgnoreCase) >= 0 OrElse Style.IndexOf("A/P", StringComparison.OrdinalIgnoreCase) >= 0
            While i < Style.Length
                Dim c = Char.ToLower(Style(i)), n = 1
                While i + n < Style.Length AndAlso Char.ToLower(Style(i + n)) = c : n += 1 : End While
                Select Case c
                    Case "y"c
                        If n >= 3 Then : sb.Append(d.Year.ToString("0000")) : n = Math.Min(n, 4)
                        ElseIf n = 2 Then : sb.Append((d.Year Mod 100).ToString("00"))
                        Else : sb.Append(d.DayOfYear)
                        End If
                    Case "m"c
                        If afterHour AndAlso n <= 2 Then
                            sb.Append(d.Minute.ToString(If(n = 2, "00", "0")))
                        Else
                            n = Math.Min(n, 4)
                            sb.Append(Choose4(n, d.Month.ToString(), d.Month.ToString("00"), d.ToString("MMM"), d.ToString("MMMM")))
                        End If
                    Case "d"c
                        n = Math.Min(n, 6)
                        sb.Append(If(n = 5, d.ToShortDateString(), If(n = 6, d.ToLongDateString(), Choose4(n, d.Day.ToString(), d.Day.ToString("00"), d.ToString("ddd"), d.ToString("dddd")))))
                    Case "w"c
                        If n >= 2 Then : n = 2 : sb.Append(DatePart(DateInterval.WeekOfYear, d, fdw, fwy))
                        Else : sb.Append(Weekday(d, fdw))
                        End If
                    Case "q"c : n = 1 : sb.Append((d.Month - 1) \ 3 + 1)
                    Case "h"c
                        n = Math.Min(n, 2)
                        Dim h = If(ampm, (d.Hour + 11) Mod 12 + 1, d.Hour)
                        sb.Append(h.ToString(If(n = 2, "00", "0")))
                    Case "n"c : n = Math.Min(n, 2) : sb.Append(d.Minute.ToString(If(n = 2, "00", "0")))
                    Case "s"c : n = Math.Min(n, 2) : sb.Append(d.Second.ToString(If(n = 2, "00", "0")))
                    Case "a"c
                        If String.Compare(Style, i, "AM/PM", 0, 5, True) = 0 Then
                            n = 5 : sb.Append(If(d.Hour < 12, Style.Substring(i, 2), Style.Substring(i + 3, 2)))
                        ElseIf String.Compare(Style, i, "A/P", 0, 3, True) = 0 Then
                            n = 3 : sb.Append(If(d.Hour < 12, Style(i), Style(i + 2)))
                        Else
                            n = 1 : sb.Append(Style(i))
                        End If
                    Case "\"c
                        n = 1 : If i + 1 < Style.Length Then sb.Append(Style(i + 1)) : i += 1
                    Case """"c
                        Dim e = Style.IndexOf(""""c, i + 1) : If e < 0 Then e = Style.Length
                        sb.Append(Style, i + 1, e - i - 1) : n = e - i + 1
                    Case Else
                        n = 1 : sb.Append(Style(i))
                End Select
                If Char.IsLetter(c) Then afterHour = (c = "h"c)
                i += n
            End While
            Return sb.ToString()
        End Function

        Private Function Choose4(n As Integer, a As String, b As String, c As String, d As String) As String
            Return If(n = 1, a, If(n = 2, b, If(n = 3, c, d)))
        End Function
    End Module

    ' An item with ItemData, as VB6 list and combo boxes kept it.
    Public Class ListBoxItem
        Public ItemString As String
        Public ItemData As Integer
        Public Sub New(ItemString As String, ItemData As Integer)
            Me.ItemString = ItemString : Me.ItemData = ItemData
        End Sub
        Public Overrides Function ToString() As String
            Return ItemString
        End Function
    End Class

    ' A control array of labels, indexed as the designer set them.
    Public Class LabelArray
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize
        Private ReadOnly items As New Dictionary(Of Short, Label)
        Public Sub New()
        End Sub
        Public Sub New(Container As System.ComponentModel.IContainer)
            Container.Add(Me)
        End Sub
        Public Sub SetIndex(o As Label, Index As Short)
            items(Index) = o
        End Sub
        Public Function GetIndex(o As Label) As Short
            For Each kv In items
                If kv.Value Is o Then Return kv.Key
            Next
            Return -1
        End Function
        Default Public ReadOnly Property Item(Index As Short) As Label
            Get
                Return items(Index)
            End Get
        End Property
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
