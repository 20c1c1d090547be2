' Stands in for the DigitalPersona fingerprint SDK engine (DpSdkEngLib). No reader is attached here:
' the device list is empty, so no sample ever arrives; templates compare by their data.
Imports System.Drawing

Namespace DpSdkEngLib
    Public Enum AIDevPriorities
        AI_DEV_LOW_PRIORITY = 0 : AI_DEV_NORMAL_PRIORITY = 1 : AI_DEV_HIGH_PRIORITY = 2
    End Enum
    Public Enum AIOrientation
        Or_Portrait = 0 : Or_Landscape = 1
    End Enum
    Public Enum AITemplateTypes
        AI_TEMPLATE_FT_IDENTIFY = 0 : AI_TEMPLATE_FT_VERIFY = 1
    End Enum
    Public Enum AISampleQuality
        SQ_Good = 0 : SQ_None = 1
    End Enum

    Public Class FPDevice
        Public ReadOnly Property Subscribed As Boolean
        Public Sub SubScribe(Priority As AIDevPriorities, hWnd As Integer)
            _Subscribed = True
        End Sub
        Public Sub UnSubScribe()
            _Subscribed = False
        End Sub
    End Class
    Public Class FPDevices
        Private ReadOnly list As New List(Of FPDevice)
        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property
        ' 1-based, as the SDK's collections are.
        Default Public ReadOnly Property Item(Index As Integer) As FPDevice
            Get
                Return list(Index - 1)
            End Get
        End Property
    End Class

    Public Class FPSample
        Public Property PictureOrientation As AIOrientation
        Public Property PictureWidth As Integer
        Public Property PictureHeight As Integer
        Public Property Data As Byte()
        Public ReadOnly Property Picture As Image
            Get
                Return New Bitmap(Math.Max(1, PictureWidth), Math.Max(1, PictureHeight))
            End Get
        End Property
    End Class
    Public Class FPRawSamplePro
        Public Sub Convert(RawSample As Object, ByRef Sample As FPSample)
            Sample = New FPSample With {.Data = TryCast(RawSample, Byte())}
        End Sub
    End Class

    Public Class FPTemplate
        Public Property Data As String = ""
        Public Function Import(Template As Object) As Integer
            Data = CStr(Template)
            Return 0
        End Function
    End Class
    Public Class FPFtrEx
        Public Function Process(Sample As FPSample, TemplateType As AITemplateTypes, ByRef Template As FPTemplate, ByRef Quality As AISampleQuality) As Integer
            Template = New FPTemplate With {.Data = If(Sample?.Data Is Nothing, "", System.Convert.ToBase64String(Sample.Data))}
            Quality = If(Template.Data = "", AISampleQuality.SQ_None, AISampleQuality.SQ_Good)
            Return 0
        End Function
    End Class
    Public Class FPVerify
        ' Result is True when both templates hold the same data.
        Public Function Compare(Template1 As FPTemplate, Template2 As Object, ByRef Result As Boolean, Optional ByRef Score As Object = Nothing, Optional ByRef Threshold As Object = Nothing) As Integer
            Dim t2 = TryCast(Template2, FPTemplate)
            Result = Template1 IsNot Nothing AndAlso t2 IsNot Nothing AndAlso Template1.Data <> "" AndAlso Template1.Data = t2.Data
            Return 0
        End Function
    End Class
End Namespace
