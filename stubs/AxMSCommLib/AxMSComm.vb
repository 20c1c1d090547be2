' Stands in for the ActiveX wrapper AxMSCommLib (Microsoft Comm Control, here a pole display on a serial port).
' No port is driven: text output while the port is open is kept in Sent.
Imports System.Windows.Forms

Namespace AxMSCommLib
    Public Class AxMSComm
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize
        Public Sub New()
            Visible = False
        End Sub
        Public Property OcxState As AxHost.State
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public Property CommPort As Short = 1
        Public Property Settings As String = "9600,n,8,1"
        Public Property RTSEnable As Boolean
        Public Property RThreshold As Short
        Public Property SThreshold As Short
        Public Property PortOpen As Boolean
        Public ReadOnly Property Sent As New System.Text.StringBuilder
        Public WriteOnly Property Output As Object
            Set(v As Object)
                If Not PortOpen Then Throw New InvalidOperationException("Port is closed")
                Sent.Append(CStr(v))
            End Set
        End Property
    End Class
End Namespace
