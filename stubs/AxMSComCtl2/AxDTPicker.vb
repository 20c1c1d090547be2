' Stands in for the ActiveX wrapper AxMSComCtl2 (Microsoft Windows Common Controls-2): AxDTPicker on DateTimePicker.
Imports System.Windows.Forms

Namespace MSComCtl2
    Public Enum FormatConstants
        dtpLongDate = 0 : dtpShortDate = 1 : dtpTime = 2 : dtpCustom = 3
    End Enum
End Namespace

Namespace AxMSComCtl2
    Public Class AxDTPicker
        Inherits DateTimePicker
        Implements System.ComponentModel.ISupportInitialize
        Private fmtSet As Boolean
        Public Event Change As EventHandler
        Public Event ClickEvent As EventHandler

        ' Starts on today's date with no time of day, as the ActiveX picker holds a date.
        Public Sub New()
            MyBase.Format = DateTimePickerFormat.Short
            MyBase.Value = Today
        End Sub
        ' The designer's saved ActiveX state is accepted; its contents are not read.
        Public Property OcxState As AxHost.State
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Shadows Property Format As MSComCtl2.FormatConstants
            Get
                Return CType(Array.IndexOf({DateTimePickerFormat.Long, DateTimePickerFormat.Short, DateTimePickerFormat.Time, DateTimePickerFormat.Custom}, MyBase.Format), MSComCtl2.FormatConstants)
            End Get
            Set(v As MSComCtl2.FormatConstants)
                fmtSet = True
                MyBase.Format = {DateTimePickerFormat.Long, DateTimePickerFormat.Short, DateTimePickerFormat.Time, DateTimePickerFormat.Custom}(v)
                ShowUpDown = (v = MSComCtl2.FormatConstants.dtpTime)
            End Set
        End Property

        ' Value takes a Date, a date text, or an object with a Value (a recordset field). Null clears the check box.
        ' A time-only value (no date part) is put on today's date and, unless a format was set, shown as a time.
        Public Shadows Property Value As Object
            Get
                If ShowCheckBox AndAlso Not Checked Then Return DBNull.Value
                Return MyBase.Value
            End Get
            Set(v As Object)
                If v IsNot Nothing AndAlso Not TypeOf v Is IConvertible Then v = CallByName(v, "Value", CallType.Get)
                If v Is Nothing OrElse IsDBNull(v) Then
                    If ShowCheckBox Then Checked = False
                    Return
                End If
                Dim d = CDate(v)
                If d.Date = Date.MinValue OrElse d.Date = #12/30/1899# Then
                    If Not fmtSet Then MyBase.Format = DateTimePickerFormat.Time : ShowUpDown = True
                    d = Today.Add(d.TimeOfDay)
                End If
                If d < MinDate Then d = MinDate
                If d > MaxDate Then d = MaxDate
                MyBase.Value = d
                If ShowCheckBox Then Checked = True
            End Set
        End Property
        Public Property _Value As Date
            Get
                Return MyBase.Value
            End Get
            Set(v As Date)
                Value = v
            End Set
        End Property
        Public ReadOnly Property Year As Integer
            Get
                Return MyBase.Value.Year
            End Get
        End Property
        Public ReadOnly Property Month As Integer
            Get
                Return MyBase.Value.Month
            End Get
        End Property
        Public ReadOnly Property Day As Integer
            Get
                Return MyBase.Value.Day
            End Get
        End Property
        Public ReadOnly Property Hour As Integer
            Get
                Return MyBase.Value.Hour
            End Get
        End Property
        Public ReadOnly Property Minute As Integer
            Get
                Return MyBase.Value.Minute
            End Get
        End Property
        Public ReadOnly Property Second As Integer
            Get
                Return MyBase.Value.Second
            End Get
        End Property

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            MyBase.OnValueChanged(e)
            RaiseEvent Change(Me, e)
        End Sub
        Protected Overrides Sub OnCloseUp(e As EventArgs)
            MyBase.OnCloseUp(e)
            RaiseEvent ClickEvent(Me, e)
        End Sub
    End Class
End Namespace
