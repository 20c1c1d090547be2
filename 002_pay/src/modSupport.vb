Option Strict Off
Option Explicit On

''' <summary>
''' Globals and helpers the forms call that no other module holds.
''' </summary>
Module modSupport
    ''' <summary>The registration code typed into frmPOSCode.</summary>
    Public strCDKey As String
    ''' <summary>Which caller opened the report viewer (1 = pay slips).</summary>
    Public frmCall As Short

    ''' <summary>LoanTran.TranTypeID: 1 a loan paid out, 2 a repayment deducted from wages.</summary>
    Public Enum e_LoanMaintenance
        e_Payment = 1
        e_Deduct = 2
    End Enum

    ''' <summary>
    ''' VB6's vbUnicode turned ANSI bytes into a String; .NET strings are already Unicode, so the
    ''' conversion asked of StrConv is none.
    ''' </summary>
    Public Function vbUnicode(ByVal s As String) As VbStrConv
        Return VbStrConv.None
    End Function

    ''' <summary>
    ''' Dates show and convert as yyyy/MM/dd on this thread, the form the code writes into SQL and
    ''' reads back with Left(date, 4) as the year.
    ''' </summary>
    Public Sub setShortDateFormat()
        Dim ci As Globalization.CultureInfo = CType(Threading.Thread.CurrentThread.CurrentCulture.Clone(), Globalization.CultureInfo)
        ci.DateTimeFormat.ShortDatePattern = "yyyy/MM/dd"
        ci.DateTimeFormat.DateSeparator = "/"
        Threading.Thread.CurrentThread.CurrentCulture = ci
    End Sub

    ''' <summary>
    ''' Scales the form's own controls from the size given in twips (the size they were laid out
    ''' for) to the form's present size. The mode argument is kept for the callers.
    ''' </summary>
    Public Sub ResizeForm(ByVal frm As Form, ByVal sngWidth As Single, ByVal sngHeight As Single, ByVal intMode As Integer)
        If sngWidth <= 0 Or sngHeight <= 0 Then Exit Sub
        Dim rw As Single = VB6.PixelsToTwipsX(frm.Width) / sngWidth
        Dim rh As Single = VB6.PixelsToTwipsY(frm.Height) / sngHeight
        For Each c As Control In frm.Controls
            c.SetBounds(c.Left * rw, c.Top * rh, c.Width * rw, c.Height * rh)
        Next
    End Sub

    ''' <summary>
    ''' Runs SQL whose ? placeholders take the values given, in order (text as text, any other value
    ''' as a whole number), and returns its rows.
    ''' </summary>
    Public Function getRSP(ByVal strSQL As String, ByVal ParamArray values() As Object) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cnnDB
        cmd.CommandText = strSQL
        For Each v As Object In values
            If TypeOf v Is String Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(v) + 1, v))
            Else
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , v))
            End If
        Next
        Return cmd.Execute()
    End Function

    ''' <summary>
    ''' For the layouts written in code: sets a control's bounds (and its text when given), adds it
    ''' to parent and returns it.
    ''' </summary>
    Public Function Place(Of T As Control)(ByVal parent As Control, ByVal c As T, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, Optional ByVal text As String = Nothing) As T
        c.SetBounds(x, y, w, h)
        If text IsNot Nothing Then c.Text = text
        parent.Controls.Add(c)
        Return c
    End Function

    ''' <summary>The clock terminal's start settings: the same date format as the main form.</summary>
    Public Sub Initial_settings()
        setShortDateFormat()
    End Sub
End Module
