' Displays the tax table rows for one pay frequency at a time. On load, the pay-frequency combo is
' bound to the PayFrequencies recordset and the entry with bound value 3 is selected. Each change
' of the combo clears the list view and refills it from the TaxTables rows for that frequency. A
' shared default instance is created on demand through DefInstance and rebuilt once it has been
' disposed.
Option Strict Off
Option Explicit On
Friend Class frmTaxSettings
	Inherits System.Windows.Forms.Form

    Private Shared m_vb6FormDefInstance As frmTaxSettings
    Private Shared m_InitializingDefInstance As Boolean

    Public Sub New()
        MyBase.New()
        ' The new form becomes the shared default only when DefInstance is constructing it or when
        ' it is the entry point's declaring type. Any reflection failure is swallowed, leaving the
        ' default unset.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As frmTaxSettings
        Get
            ' Closing with cmdExit disposes the form, so the next access builds a new instance.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmTaxSettings()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmTaxSettings)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub cboPayFrequency_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPayFrequency.Change
            LoadListView()
    End Sub


    Private Sub LoadListView()

        Dim lstx As MSComctlLib.ListItem
        Dim rs As New ADODB.Recordset

        Cursor.Current = Cursors.WaitCursor
        lvwTaxTables.ListItems.Clear()
        ' Val turns non-numeric BoundText into 0. ORDER by 5 sorts by the table's fifth column.
        rs = getRS("SELECT * FROM TaxTables Where FrequencyID = " & Val(cboPayFrequency.BoundText) & "  " & " ORDER by 5", False)
        If rs.RecordCount <> 0 Then
            rs.MoveFirst()
            Do Until rs.EOF
                ' The key gets a K prefix so it is not purely numeric. A duplicate TaxID would
                ' make Add fail.
                lstx = lvwTaxTables.ListItems.Add(, "K" & rs.Fields("TaxID").Value, rs.Fields("TaxID"))
                With lstx
                    ' This gives two decimals, a leading zero and parentheses for negatives, so
                    ' -1234.5 shows as (1,234.50).
                    .SubItems(1) = FormatNumber(rs.Fields("Min").Value, 2, TriState.True, TriState.True)
                    .SubItems(2) = FormatNumber(rs.Fields("Max").Value, 2, TriState.True, TriState.True)
                    .SubItems(3) = FormatNumber(rs.Fields("Anual").Value, 2, TriState.True, TriState.True)
                    .SubItems(4) = FormatNumber(rs.Fields("U65").Value, 2, TriState.True, TriState.True)
                    .SubItems(5) = FormatNumber(rs.Fields("O65").Value, 2, TriState.True, TriState.True)
                End With
                rs.MoveNext()
            Loop
        End If
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

        ' Disposing the form means DefInstance will build a fresh form on its next access.
        Me.Dispose()

    End Sub


    Private Sub frmTaxSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        LoadPayFrequency()
        cboPayFrequency.BoundText = 3


    End Sub

#Region "Load Pay Frequency List "
    Private Sub LoadPayFrequency()
        Dim rsCompany As New ADODB.Recordset
        rsCompany = getRS("select * from PayFrequencies order by 1", False)
        '--> Link the data control to the recordset
        cboPayFrequency.RowSource = rsCompany
    End Sub

#End Region
End Class
