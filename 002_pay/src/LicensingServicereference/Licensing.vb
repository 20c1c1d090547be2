Option Strict On
Option Explicit On

Namespace LicensingServicereference

    ''' <summary>
    ''' A voucher (licence) number and what the licence service knows of it. IsValid is the
    ''' service's verdict, PosCode the server terminal's POS code sealed with the licence key, the
    ''' other members the registration it holds.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="VoucherInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/Licensing")>
    Public Class VoucherInfo
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property VoucherNumber As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property IsValid As Boolean
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property PosCode As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property CompanyName As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property RegisteredEmail As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property RegistrationDate As String
        <System.Runtime.Serialization.DataMemberAttribute()> Public Property NoOfMoves As Integer
    End Class

    ''' <summary>The operations of the licence service (Licensing.svc).</summary>
    <System.ServiceModel.ServiceContractAttribute([Namespace]:="http://tempuri.org/", ConfigurationName:="LicensingServicereference.ILicensing")>
    Public Interface ILicensing
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILicensing/GetUTCDate", ReplyAction:="http://tempuri.org/ILicensing/GetUTCDateResponse")>
        Function GetUTCDate() As Date

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILicensing/VerifyVoucherNumber", ReplyAction:="http://tempuri.org/ILicensing/VerifyVoucherNumberResponse")>
        Function VerifyVoucherNumber(ByVal voucher As VoucherInfo) As VoucherInfo

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILicensing/CompanyNameChangeStatus", ReplyAction:="http://tempuri.org/ILicensing/CompanyNameChangeStatusResponse")>
        Function CompanyNameChangeStatus(ByVal VoucherNumber As String) As String

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILicensing/UpdateNewCompanyName", ReplyAction:="http://tempuri.org/ILicensing/UpdateNewCompanyNameResponse")>
        Function UpdateNewCompanyName(ByVal VoucherNumber As String, ByVal NewCompanyName As String) As String

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ILicensing/SendMailtoCompanyNameChange", ReplyAction:="http://tempuri.org/ILicensing/SendMailtoCompanyNameChangeResponse")>
        Function SendMailtoCompanyNameChange(ByVal CurrentCompanyName As String, ByVal NewCompanyName As String, ByVal VoucherNumber As String) As String
    End Interface

    ''' <summary>The client proxy: each call goes to the service over the channel.</summary>
    Partial Public Class LicensingClient
        Inherits System.ServiceModel.ClientBase(Of ILicensing)
        Implements ILicensing

        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        Public Function GetUTCDate() As Date Implements ILicensing.GetUTCDate
            Return Channel.GetUTCDate()
        End Function

        Public Function VerifyVoucherNumber(ByVal voucher As VoucherInfo) As VoucherInfo Implements ILicensing.VerifyVoucherNumber
            Return Channel.VerifyVoucherNumber(voucher)
        End Function

        Public Function CompanyNameChangeStatus(ByVal VoucherNumber As String) As String Implements ILicensing.CompanyNameChangeStatus
            Return Channel.CompanyNameChangeStatus(VoucherNumber)
        End Function

        Public Function UpdateNewCompanyName(ByVal VoucherNumber As String, ByVal NewCompanyName As String) As String Implements ILicensing.UpdateNewCompanyName
            Return Channel.UpdateNewCompanyName(VoucherNumber, NewCompanyName)
        End Function

        Public Function SendMailtoCompanyNameChange(ByVal CurrentCompanyName As String, ByVal NewCompanyName As String, ByVal VoucherNumber As String) As String Implements ILicensing.SendMailtoCompanyNameChange
            Return Channel.SendMailtoCompanyNameChange(CurrentCompanyName, NewCompanyName, VoucherNumber)
        End Function
    End Class
End Namespace
