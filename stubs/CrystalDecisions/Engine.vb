' Stands in for Crystal Reports (CrystalDecisions.CrystalReports.Engine, .Shared, .ReportSource): not a renderer.
' A report keeps what the code hands it (tables, text objects) and writes it out as plain text.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine
    Public MustInherit Class Named
        Public Property Name As String
    End Class

    ' A collection addressed by name or by position; a missing member is made on demand under the name asked for.
    Public Class Items(Of T As Named)
        Implements IEnumerable(Of T)
        Private ReadOnly list As New List(Of T)
        Private ReadOnly prefix As String, make As Func(Of T)
        Friend Parent As Items(Of T)
        Friend Sub New(prefix As String, make As Func(Of T))
            Me.prefix = prefix : Me.make = make
        End Sub
        Default Public ReadOnly Property Item(key As Object) As T
            Get
                If TypeOf key Is String Then
                    Dim f = list.Find(Function(x) String.Equals(x.Name, CStr(key), StringComparison.OrdinalIgnoreCase))
                    Return If(f, Add(CStr(key)))
                End If
                While list.Count <= CInt(key) : Add(prefix & (list.Count + 1)) : End While
                Return list(CInt(key))
            End Get
        End Property
        Private Function Add(name As String) As T
            Dim x = make() : x.Name = name
            list.Add(x)
            If Parent IsNot Nothing Then Parent.list.Add(x)
            Return x
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return list.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.GetEnumerator()
        End Function
    End Class

    Public Class Table
        Inherits Named
        Public Property Data As DataTable
        Public Sub SetDataSource(val As Object)
            Data = If(TypeOf val Is DataSet, CType(val, DataSet).Tables(0), CType(val, DataTable))
        End Sub
    End Class
    Public Class Tables
        Inherits Items(Of Table)
        Friend Sub New()
            MyBase.New("Table", Function() New Table)
        End Sub
    End Class
    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    Public Class ReportObject
        Inherits Named
        Public Overridable Property Text As String = ""
    End Class
    Public Class TextObject
        Inherits ReportObject
    End Class
    Public Class ReportObjects
        Inherits Items(Of ReportObject)
        Friend Sub New()
            MyBase.New("Text", Function() New TextObject)
        End Sub
        Default Public Shadows ReadOnly Property Item(key As Object) As ReportObject
            Get
                Return MyBase.Item(key)
            End Get
        End Property
    End Class

    Public Class Section
        Inherits Named
        Public ReadOnly Property ReportObjects As New ReportObjects
    End Class
    Public Class Sections
        Inherits Items(Of Section)
        Private ReadOnly all As ReportObjects
        Friend Sub New(all As ReportObjects)
            MyBase.New("Section", Function() New Section)
            Me.all = all
        End Sub
        Default Public Shadows ReadOnly Property Item(key As Object) As Section
            Get
                Dim s = MyBase.Item(key)
                s.ReportObjects.Parent = all
                Return s
            End Get
        End Property
    End Class
    Public Class ReportDefinition
        Public ReadOnly Property ReportObjects As New ReportObjects
        Public ReadOnly Property Sections As Sections
        Public Sub New()
            Sections = New Sections(ReportObjects)
        End Sub
    End Class

    Public Class Subreports
        Private ReadOnly map As New Dictionary(Of String, ReportDocument)(StringComparer.OrdinalIgnoreCase)
        Default Public ReadOnly Property Item(name As String) As ReportDocument
            Get
                If Not map.ContainsKey(name) Then map(name) = New ReportDocument With {.docName = name}
                Return map(name)
            End Get
        End Property
        Friend ReadOnly Property All As IEnumerable(Of ReportDocument)
            Get
                Return map.Values
            End Get
        End Property
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class
    Public Class SummaryInfo
        Public Property ReportTitle As String = ""
    End Class

    Public Class ReportDocument
        Inherits Component
        Friend docName As String
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property Subreports As New Subreports
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property SummaryInfo As New SummaryInfo
        Public Property UserName As String
        Public Property Password As String

        ' A DataSet gives one table per report table, in order; a DataTable fills the first.
        Public Sub SetDataSource(val As Object)
            If TypeOf val Is DataSet Then
                Dim ds = CType(val, DataSet)
                For i = 0 To ds.Tables.Count - 1 : Database.Tables(i).SetDataSource(ds.Tables(i)) : Next
            Else
                Database.Tables(0).SetDataSource(val)
            End If
        End Sub
        Public Sub SetDatabaseLogon(user As String, password As String)
            UserName = user : Me.Password = password
        End Sub

        Public Overridable ReadOnly Property Name As String
            Get
                Return If(docName, Me.GetType().Name)
            End Get
        End Property

        ' The plain rendering: title, text objects, then each table's columns and rows (CSV).
        Public Function RenderText() As String
            Dim sb As New StringBuilder
            sb.AppendLine(If(SummaryInfo.ReportTitle = "", Name, SummaryInfo.ReportTitle))
            For Each o In ReportDefinition.ReportObjects : sb.AppendLine(o.Name & ": " & o.Text) : Next
            For Each t In Database.Tables
                sb.AppendLine("[" & t.Name & "]")
                If t.Data Is Nothing Then Continue For
                sb.AppendLine(String.Join(",", t.Data.Columns.Cast(Of DataColumn).Select(Function(c) Csv(c.ColumnName))))
                For Each r As DataRow In t.Data.Rows
                    sb.AppendLine(String.Join(",", r.ItemArray.Select(Function(v) Csv(If(IsDBNull(v), "", CStr(v))))))
                Next
            Next
            For Each s In Subreports.All : sb.AppendLine("[Subreport " & s.Name & "]").Append(s.RenderText()) : Next
            Return sb.ToString()
        End Function
        Private Shared Function Csv(s As String) As String
            Return If(s.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0, """" & s.Replace("""", """""") & """", s)
        End Function

        ' Printing writes the plain rendering to <report>_<printer>.txt in the current folder (appended per job).
        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            Dim printer = PrintOptions.PrinterName
            For Each c In Path.GetInvalidFileNameChars() : printer = printer.Replace(c, "_"c) : Next
            File.AppendAllText(Name & "_" & If(printer = "", "printer", printer) & ".txt", RenderText())
        End Sub
        Public Sub ExportToDisk(formatType As ExportFormatType, fileName As String)
            File.WriteAllText(fileName, RenderText())
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
        Public Overridable Property ResourceName As String
        Public Overridable Property FullResourceName As String
        Public Overridable Property NewGenerator As Boolean
    End Class
End Namespace

Namespace CrystalDecisions.Shared
    Public Enum ExportFormatType
        NoFormat = 0 : CrystalReport = 1 : RichText = 2 : WordForWindows = 3 : Excel = 4 : PortableDocFormat = 5
        HTML32 = 6 : HTML40 = 7 : ExcelRecord = 8 : Text = 9 : CharacterSeparatedValues = 10
    End Enum
    Public Class ExportOptions
    End Class
End Namespace

Namespace CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(request As RequestContext) As String
    End Interface
    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(360)
    End Class
    Public Class RequestContext
    End Class
End Namespace
