' Stands in for Visual Basic Power Packs (Microsoft.VisualBasic.PowerPacks.Vs): the VB6 Printer object's DeviceName.
Imports System.Drawing.Printing

Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
    Public Class Printer
        Private ReadOnly settings As New PrinterSettings
        ' The name of the printer this object prints to (the default printer).
        Public ReadOnly Property DeviceName As String
            Get
                Return settings.PrinterName
            End Get
        End Property
    End Class
End Namespace
