' Defines two serializable data objects, RegistartionInfo and CustomException, which the data
' contract serializer maps to the Licensing contract namespace. Each object keeps its values in
' private fields. Properties marked as data members expose those fields, so the serializer reads
' and writes them by property name. A setter stores a new value only when it differs from the
' stored one, then calls RaisePropertyChanged, which raises PropertyChanged for listeners.
' Incoming members with no matching property are kept in ExtensionData, so they survive a read,
' modify and write round trip.
Option Strict On
Option Explicit On


Namespace LicensingServicereference
    
    ''' <summary>
    ''' The contract Name and Namespace decide how this type matches the other side, not the class
    ''' name. Editing either string therefore breaks matching, while renaming the class alone does
    ''' not. DebuggerStepThrough makes the debugger step over these simple members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RegistartionInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/Licensing"),  _
     System.SerializableAttribute()>  _
    Public Class RegistartionInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps extension data out of formatter-based serialization, which
        ''' SerializableAttribute enables. This field is filled and read through the ExtensionData
        ''' property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization accept a stream that lacks this
        ''' field, leaving it Nothing instead of failing. Each field below carries the same
        ''' attribute and gets the same tolerance.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CDKeysField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanyNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContactNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HddSerialNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private POSNameField As String
        
        ''' <summary>
        ''' The array stays Nothing until a value is assigned or received. Readers must handle
        ''' Nothing as well as an empty array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private POSRegsitrationResultField() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegistrationNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ServerCDkeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VersionNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VoucherNoField As String
        
        ''' <summary>
        ''' The data contract serializer writes members in ordinal name order when no Order is set.
        ''' Lower-case names such as email therefore sort after every upper-case name. Moving these
        ''' declarations does not change what is written.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private emailField As String
        
        ''' <summary>
        ''' As a value type, this field reads 0 when the member is absent from incoming data, never
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isAirtimeCustField As Short
        
        ''' <summary>
        ''' Both dictionaries stay Nothing until assigned or received, so callers must check before
        ''' reading entries.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private posNameCodeField As System.Collections.Generic.Dictionary(Of String, String)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private verifiedPOSField As System.Collections.Generic.Dictionary(Of String, Boolean)
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Holds members received that have no matching property. The setter has no change check
        ''' and raises no event, because this property is not a data member.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, DataMember uses the property name as the element name. Renaming any
        ''' of these properties changes the name used on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Address() As String
            Get
                Return Me.AddressField
            End Get
            Set
                ' This is a reference comparison. Assigning the same instance, or Nothing over
                ' Nothing, raises nothing. A string with equal text held in a different instance,
                ' such as one built at runtime, still counts as a change and raises
                ' PropertyChanged.
                If (Object.ReferenceEquals(Me.AddressField, value) <> true) Then
                    Me.AddressField = value
                    Me.RaisePropertyChanged("Address")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CDKeys() As String
            Get
                Return Me.CDKeysField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CDKeysField, value) <> true) Then
                    Me.CDKeysField = value
                    Me.RaisePropertyChanged("CDKeys")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CompanyName() As String
            Get
                Return Me.CompanyNameField
            End Get
            Set
                ' Same reference test as Address. Null-to-text and text-to-null transitions both
                ' raise the event.
                If (Object.ReferenceEquals(Me.CompanyNameField, value) <> true) Then
                    Me.CompanyNameField = value
                    Me.RaisePropertyChanged("CompanyName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ContactNumber() As String
            Get
                Return Me.ContactNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ContactNumberField, value) <> true) Then
                    Me.ContactNumberField = value
                    Me.RaisePropertyChanged("ContactNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HddSerialNumber() As String
            Get
                Return Me.HddSerialNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HddSerialNumberField, value) <> true) Then
                    Me.HddSerialNumberField = value
                    Me.RaisePropertyChanged("HddSerialNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property POSName() As String
            Get
                Return Me.POSNameField
            End Get
            Set
                ' Same reference test as Address. This name is raised as "POSName", matching the
                ' property exactly.
                If (Object.ReferenceEquals(Me.POSNameField, value) <> true) Then
                    Me.POSNameField = value
                    Me.RaisePropertyChanged("POSName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property POSRegsitrationResult() As String()
            Get
                Return Me.POSRegsitrationResultField
            End Get
            Set
                ' Only the array reference is compared. Changing elements of the array already
                ' held never passes through this setter, so no event is raised.
                If (Object.ReferenceEquals(Me.POSRegsitrationResultField, value) <> true) Then
                    Me.POSRegsitrationResultField = value
                    Me.RaisePropertyChanged("POSRegsitrationResult")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RegistrationNumber() As String
            Get
                Return Me.RegistrationNumberField
            End Get
            Set
                ' Same reference test as Address, raising "RegistrationNumber" on a change.
                If (Object.ReferenceEquals(Me.RegistrationNumberField, value) <> true) Then
                    Me.RegistrationNumberField = value
                    Me.RaisePropertyChanged("RegistrationNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServerCDkey() As String
            Get
                Return Me.ServerCDkeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ServerCDkeyField, value) <> true) Then
                    Me.ServerCDkeyField = value
                    Me.RaisePropertyChanged("ServerCDkey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VersionNo() As String
            Get
                Return Me.VersionNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VersionNoField, value) <> true) Then
                    Me.VersionNoField = value
                    Me.RaisePropertyChanged("VersionNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VoucherNo() As String
            Get
                Return Me.VoucherNoField
            End Get
            Set
                ' Same reference test as Address, raising "VoucherNo" on a change.
                If (Object.ReferenceEquals(Me.VoucherNoField, value) <> true) Then
                    Me.VoucherNoField = value
                    Me.RaisePropertyChanged("VoucherNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.emailField, value) <> true) Then
                    Me.emailField = value
                    Me.RaisePropertyChanged("email")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isAirtimeCust() As Short
            Get
                Return Me.isAirtimeCustField
            End Get
            Set
                ' Equals compares values here, unlike the string setters. Setting 1 over a stored
                ' 1 is ignored, while moving from 0 to 1 stores the value and raises
                ' "isAirtimeCust".
                If (Me.isAirtimeCustField.Equals(value) <> true) Then
                    Me.isAirtimeCustField = value
                    Me.RaisePropertyChanged("isAirtimeCust")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property posNameCode() As System.Collections.Generic.Dictionary(Of String, String)
            Get
                Return Me.posNameCodeField
            End Get
            Set
                ' Adding or removing entries in the dictionary returned by the getter changes it
                ' in place without any event. Only assigning a different dictionary instance is
                ' reported.
                If (Object.ReferenceEquals(Me.posNameCodeField, value) <> true) Then
                    Me.posNameCodeField = value
                    Me.RaisePropertyChanged("posNameCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property verifiedPOS() As System.Collections.Generic.Dictionary(Of String, Boolean)
            Get
                Return Me.verifiedPOSField
            End Get
            Set
                ' The same rule holds here. Flipping a Boolean entry inside the existing
                ' dictionary is not reported.
                If (Object.ReferenceEquals(Me.verifiedPOSField, value) <> true) Then
                    Me.verifiedPOSField = value
                    Me.RaisePropertyChanged("verifiedPOS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Every setter funnels through this method, and the string each passes must equal its
        ''' property name for listeners to react. RaiseEvent does nothing when no handler is
        ''' attached, so setters may run before anyone subscribes. The method is Protected so a
        ''' derived class can report changes to its own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Despite its name, this type does not derive from Exception and so cannot be thrown. It is a
    ''' plain data object carrying Description, Message and Result, matched by its contract Name and
    ''' Namespace like RegistartionInfo.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CustomException", [Namespace]:="http://schemas.datacontract.org/2004/07/Licensing"),  _
     System.SerializableAttribute()>  _
    Public Class CustomException
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from formatter-based serialization, as in RegistartionInfo. It is reached only
        ''' through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        ''' <summary>
        ''' As a Boolean, this field reads False when Result is absent from incoming data. An absent
        ''' value therefore cannot be told apart from an explicit False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Boolean
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                ' This is a reference comparison, as in RegistartionInfo. An equal string held in
                ' a different instance still raises "Description".
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                ' The same reference rule applies here, and "Message" is raised only when the
                ' stored instance actually changes.
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Result() As Boolean
            Get
                Return Me.ResultField
            End Get
            Set
                ' This is a value comparison. Assigning False over the default False raises
                ' nothing, while True over False stores the value and raises "Result".
                If (Me.ResultField.Equals(value) <> true) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The passed name must match a property of this class exactly. Nothing happens when
        ''' PropertyChanged has no handlers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
