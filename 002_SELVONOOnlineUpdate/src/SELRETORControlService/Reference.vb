' Defines the client side of a System.ServiceModel (WCF) update service: an IOnlineUpdateService
' contract, an OnlineUpdateServiceClient proxy that forwards calls to it, and the data contracts
' its replies are read into. The service has three request/reply operations: a connection check
' that returns a flag and a message, a version check that takes an application id plus major,
' build and revision numbers, and a file fetch that takes a Decimal row id. The version check
' returns a resultCheckNewUpdate wrapping one VersionUpdateInfoDataContract. The file fetch
' returns a ResultGetFileUpdate wrapping an array of filesUpdateDataContract entries, each
' carrying file bytes. Every data class keeps unrecognised incoming members in ExtensionData so
' they survive a round trip. Each one raises PropertyChanged only when a setter actually changes
' its stored value.
Option Strict On
Option Explicit On


Namespace SELRETORControlService
    
    ''' <summary>
    ''' Reply of the connection check. The Name and Namespace in DataContractAttribute, not the VB
    ''' class name, are what the serializer matches against the incoming XML, so the class can be
    ''' renamed but those two strings must stay equal to the service's contract.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="resultDataContract", [Namespace]:="http://schemas.datacontract.org/2004/07/OnlineUpdateService"),  _
     System.SerializableAttribute()>  _
    Public Class resultDataContract
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Filled by the DataContractSerializer through IExtensibleDataObject with any elements it
        ''' does not recognise, so they can be sent back unchanged. NonSerialized keeps this holder
        ''' out of classic [Serializable] formatting, where it has no meaning.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField only affects classic [Serializable] formatters: if an older stream lacks
        ''' this field, deserialization leaves it Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        ''' <summary>
        ''' This field has no OptionalField, and its property has DataMember IsRequired:=true. The
        ''' DataContractSerializer therefore throws when a reply lacks the value element, instead of
        ''' quietly leaving it False.
        ''' </summary>
        Private valueField As Boolean
        
        ''' <summary>
        ''' Browsable(false) hides the extension holder from property grids and designers while
        ''' keeping it public for the serializer.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Not required on the wire: if the reply omits message, the property stays Nothing, so
        ''' callers must allow for a null string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                ' Strings are compared by reference, not by content. A different string instance
                ' with equal text is still stored and still raises PropertyChanged. Re-assigning
                ' the same instance, or Nothing over Nothing, raises nothing.
                If (Object.ReferenceEquals(Me.messageField, value) <> true) Then
                    Me.messageField = value
                    Me.RaisePropertyChanged("message")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired:=true makes a missing value element a deserialization error, so a
        ''' successfully received reply always states the flag explicitly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property value() As Boolean
            Get
                Return Me.valueField
            End Get
            Set
                ' Boolean.Equals compares values. Setting False on a fresh instance, whose default
                ' is already False, raises no event.
                If (Me.valueField.Equals(value) <> true) Then
                    Me.valueField = value
                    Me.RaisePropertyChanged("value")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Implemented with VB's implicit PropertyChangedEvent backing field, which
        ''' RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Copies the delegate into a local before testing it. A handler removed on another thread
        ''' between the test and the call then cannot turn the call into a null invocation.
        ''' Protected so derived classes can raise the event for their own members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                ' The sender is this instance and the argument is the literal property name.
                ' Renaming a property without changing its string would make bound listeners miss
                ' the update.
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Envelope for the version check. isSuccess is mandatory on the wire, while message and the
    ''' nested result may be absent. A reply with isSuccess False and no result deserializes without
    ''' error and leaves result as Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="resultCheckNewUpdate", [Namespace]:="http://schemas.datacontract.org/2004/07/OnlineUpdateService"),  _
     System.SerializableAttribute()>  _
    Public Class resultCheckNewUpdate
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Required through its property's IsRequired:=true, the same rule as value in
        ''' resultDataContract. It is the only member whose absence makes deserialization throw.
        ''' </summary>
        Private isSuccessField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        ''' <summary>
        ''' Holds the nested version record. It stays Nothing when the reply omits it, so callers
        ''' should test it before reading its members.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private resultField As VersionUpdateInfoDataContract
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property isSuccess() As Boolean
            Get
                Return Me.isSuccessField
            End Get
            Set
                ' Value comparison, so repeated assignment of the same Boolean raises
                ' PropertyChanged only on the first change.
                If (Me.isSuccessField.Equals(value) <> true) Then
                    Me.isSuccessField = value
                    Me.RaisePropertyChanged("isSuccess")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.messageField, value) <> true) Then
                    Me.messageField = value
                    Me.RaisePropertyChanged("message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property result() As VersionUpdateInfoDataContract
            Get
                Return Me.resultField
            End Get
            Set
                ' Compared by reference. Assigning a different object with identical contents
                ' raises PropertyChanged, while changing members of the current object raises
                ' events only on that object, not here.
                If (Object.ReferenceEquals(Me.resultField, value) <> true) Then
                    Me.resultField = value
                    Me.RaisePropertyChanged("result")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Version record returned by the version check. No member is required. Missing elements leave
    ''' the defaults: Nothing for strings and the id array, 0 for the Decimal and Integer members,
    ''' False for the flags, and Date.MinValue for ReleaseDate. A reply that omits a member is
    ''' therefore indistinguishable from one that sends zero or False.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="VersionUpdateInfoDataContract", [Namespace]:="http://schemas.datacontract.org/2004/07/OnlineUpdateService"),  _
     System.SerializableAttribute()>  _
    Public Class VersionUpdateInfoDataContract
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ApplicationIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ApplicationNameField As String
        
        ''' <summary>
        ''' Version parts are Decimal here, while CheckNewUpdate takes Integer parts. Comparing them
        ''' works by widening, e.g. Integer 3 widens to 3D, and 3D equals 3.0D.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BuildVersionField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsActiveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsImportantField As Boolean
        
        ''' <summary>
        ''' Array of Integer row ids. Under Option Strict, an element can still be passed to
        ''' getFileUpdate's Decimal parameter without a cast, because Integer widens implicitly to
        ''' Decimal. Nothing means the element was absent; an empty array means it was sent with no
        ''' items.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ListFileRowIdField() As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MajorVersionField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReleaseByField As String
        
        ''' <summary>
        ''' Date is a value type, so an absent element leaves Date.MinValue rather than Nothing.
        ''' Test against that value to detect a missing release date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReleaseDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RevisionVersionField As Decimal
        
        ''' <summary>
        ''' Integer key of this record. It defaults to 0 when the reply omits it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RowIdField As Integer
        
        ''' <summary>
        ''' Decimal total size. It defaults to 0 when absent, so a zero size can also mean the
        ''' member was not sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TotalSizeField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdateDetailsField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ApplicationId() As String
            Get
                Return Me.ApplicationIdField
            End Get
            Set
                ' Reference comparison, as with the other string setters: equal text held in a new
                ' instance still raises PropertyChanged.
                If (Object.ReferenceEquals(Me.ApplicationIdField, value) <> true) Then
                    Me.ApplicationIdField = value
                    Me.RaisePropertyChanged("ApplicationId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ApplicationName() As String
            Get
                Return Me.ApplicationNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ApplicationNameField, value) <> true) Then
                    Me.ApplicationNameField = value
                    Me.RaisePropertyChanged("ApplicationName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BuildVersion() As Decimal
            Get
                Return Me.BuildVersionField
            End Get
            Set
                ' Decimal.Equals compares numeric value regardless of scale, so changing 1D to
                ' 1.0D stores nothing new and raises no event.
                If (Me.BuildVersionField.Equals(value) <> true) Then
                    Me.BuildVersionField = value
                    Me.RaisePropertyChanged("BuildVersion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsActive() As Boolean
            Get
                Return Me.IsActiveField
            End Get
            Set
                If (Me.IsActiveField.Equals(value) <> true) Then
                    Me.IsActiveField = value
                    Me.RaisePropertyChanged("IsActive")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsImportant() As Boolean
            Get
                Return Me.IsImportantField
            End Get
            Set
                If (Me.IsImportantField.Equals(value) <> true) Then
                    Me.IsImportantField = value
                    Me.RaisePropertyChanged("IsImportant")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ListFileRowId() As Integer()
            Get
                Return Me.ListFileRowIdField
            End Get
            Set
                ' The array is compared by reference. Assigning a new array with the same ids
                ' raises PropertyChanged, while editing elements of the current array in place
                ' raises nothing.
                If (Object.ReferenceEquals(Me.ListFileRowIdField, value) <> true) Then
                    Me.ListFileRowIdField = value
                    Me.RaisePropertyChanged("ListFileRowId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MajorVersion() As Decimal
            Get
                Return Me.MajorVersionField
            End Get
            Set
                If (Me.MajorVersionField.Equals(value) <> true) Then
                    Me.MajorVersionField = value
                    Me.RaisePropertyChanged("MajorVersion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReleaseBy() As String
            Get
                Return Me.ReleaseByField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReleaseByField, value) <> true) Then
                    Me.ReleaseByField = value
                    Me.RaisePropertyChanged("ReleaseBy")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReleaseDate() As Date
            Get
                Return Me.ReleaseDateField
            End Get
            Set
                ' Date.Equals compares ticks only and ignores Kind. A new value that differs only
                ' in being Utc instead of Local is not stored and raises no event.
                If (Me.ReleaseDateField.Equals(value) <> true) Then
                    Me.ReleaseDateField = value
                    Me.RaisePropertyChanged("ReleaseDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RevisionVersion() As Decimal
            Get
                Return Me.RevisionVersionField
            End Get
            Set
                If (Me.RevisionVersionField.Equals(value) <> true) Then
                    Me.RevisionVersionField = value
                    Me.RaisePropertyChanged("RevisionVersion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RowId() As Integer
            Get
                Return Me.RowIdField
            End Get
            Set
                ' Integer value comparison: setting 0 on a new instance raises nothing, because 0
                ' is already the default.
                If (Me.RowIdField.Equals(value) <> true) Then
                    Me.RowIdField = value
                    Me.RaisePropertyChanged("RowId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TotalSize() As Decimal
            Get
                Return Me.TotalSizeField
            End Get
            Set
                ' Same scale-insensitive Decimal comparison as BuildVersion.
                If (Me.TotalSizeField.Equals(value) <> true) Then
                    Me.TotalSizeField = value
                    Me.RaisePropertyChanged("TotalSize")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UpdateDetails() As String
            Get
                Return Me.UpdateDetailsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UpdateDetailsField, value) <> true) Then
                    Me.UpdateDetailsField = value
                    Me.RaisePropertyChanged("UpdateDetails")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Envelope for the file fetch. It has the same isSuccess, message and result shape as
    ''' resultCheckNewUpdate, except result is an array of file entries. isSuccess is again the only
    ''' required member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ResultGetFileUpdate", [Namespace]:="http://schemas.datacontract.org/2004/07/OnlineUpdateService"),  _
     System.SerializableAttribute()>  _
    Public Class ResultGetFileUpdate
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private isSuccessField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private messageField As String
        
        ''' <summary>
        ''' Nothing when the reply omits the element; possibly empty when it sends zero entries.
        ''' Callers should handle both cases before looping.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private resultField() As filesUpdateDataContract
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property isSuccess() As Boolean
            Get
                Return Me.isSuccessField
            End Get
            Set
                ' Value comparison on the required flag, as in the other envelopes.
                If (Me.isSuccessField.Equals(value) <> true) Then
                    Me.isSuccessField = value
                    Me.RaisePropertyChanged("isSuccess")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.messageField, value) <> true) Then
                    Me.messageField = value
                    Me.RaisePropertyChanged("message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property result() As filesUpdateDataContract()
            Get
                Return Me.resultField
            End Get
            Set
                ' Reference comparison of the whole array. Replacing entries inside it raises no
                ' event on this object.
                If (Object.ReferenceEquals(Me.resultField, value) <> true) Then
                    Me.resultField = value
                    Me.RaisePropertyChanged("result")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' One file entry in the file fetch reply: name, optional subfolder, size, two Integer ids and
    ''' the content. All members are optional, with the same default rules as
    ''' VersionUpdateInfoDataContract.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="filesUpdateDataContract", [Namespace]:="http://schemas.datacontract.org/2004/07/OnlineUpdateService"),  _
     System.SerializableAttribute()>  _
    Public Class filesUpdateDataContract
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileSizeField As Decimal
        
        ''' <summary>
        ''' Jagged byte array: an outer array whose items are separate byte arrays. All of it
        ''' travels inside the single reply message, so the binding's message size and reader quota
        ''' limits cap how much one getFileUpdate call can return.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ListOfFileField()() As Byte
        
        ''' <summary>
        ''' The wire element name equals the property name RefRowINd, including its capitalisation.
        ''' Changing the spelling here would stop it matching the service and leave the value at 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RefRowINdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RowIdField As Integer
        
        ''' <summary>
        ''' String that may be Nothing when the service sends no subfolder. Code combining it into a
        ''' path must allow for that.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubFolderField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileName() As String
            Get
                Return Me.FileNameField
            End Get
            Set
                ' Reference comparison, like the other string setters in these contracts.
                If (Object.ReferenceEquals(Me.FileNameField, value) <> true) Then
                    Me.FileNameField = value
                    Me.RaisePropertyChanged("FileName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileSize() As Decimal
            Get
                Return Me.FileSizeField
            End Get
            Set
                ' Scale-insensitive Decimal comparison, so 10D and 10.00D count as the same size.
                If (Me.FileSizeField.Equals(value) <> true) Then
                    Me.FileSizeField = value
                    Me.RaisePropertyChanged("FileSize")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ListOfFile() As Byte()()
            Get
                Return Me.ListOfFileField
            End Get
            Set
                ' Reference comparison of the outer array only. Swapping an inner byte array in
                ' place raises nothing.
                If (Object.ReferenceEquals(Me.ListOfFileField, value) <> true) Then
                    Me.ListOfFileField = value
                    Me.RaisePropertyChanged("ListOfFile")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RefRowINd() As Integer
            Get
                Return Me.RefRowINdField
            End Get
            Set
                If (Me.RefRowINdField.Equals(value) <> true) Then
                    Me.RefRowINdField = value
                    Me.RaisePropertyChanged("RefRowINd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RowId() As Integer
            Get
                Return Me.RowIdField
            End Get
            Set
                If (Me.RowIdField.Equals(value) <> true) Then
                    ' Integer value comparison. This RowId is a separate member from
                    ' VersionUpdateInfoDataContract.RowId.
                    Me.RowIdField = value
                    Me.RaisePropertyChanged("RowId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SubFolder() As String
            Get
                Return Me.SubFolderField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SubFolderField, value) <> true) Then
                    ' Reference comparison, as with FileName.
                    Me.SubFolderField = value
                    Me.RaisePropertyChanged("SubFolder")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Proxy over ClientBase. ClientBase builds the channel from configuration or from the binding
    ''' passed in, and each operation forwards synchronously to Channel, blocking until the reply
    ''' arrives. Communication errors and faults propagate to the caller as exceptions. A faulted
    ''' client cannot be reused, and Close on it throws, so the usual pattern is Close on success
    ''' and Abort after an error.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class OnlineUpdateServiceClient
        Inherits System.ServiceModel.ClientBase(Of SELVONO.OnlineUpdate.SELRETORControlService.IOnlineUpdateService)
        Implements SELVONO.OnlineUpdate.SELRETORControlService.IOnlineUpdateService
        
        ''' <summary>
        ''' Uses the single client endpoint in configuration whose contract is
        ''' "SELRETORControlService.IOnlineUpdateService". ClientBase throws if there is no such
        ''' endpoint, or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint from configuration. This is needed when several endpoints share
        ''' the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The string is turned into an EndpointAddress that replaces the configured address, while
        ''' binding and behaviours still come from the named endpoint.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code from the given binding and address, without reading
        ''' any endpoint configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' The first call through Channel opens the channel automatically if the client has not
        ''' been opened yet. A connection failure therefore surfaces on this call rather than at
        ''' construction.
        ''' </summary>
        Public Function CheckConnectionServer() As SELVONO.OnlineUpdate.SELRETORControlService.resultDataContract Implements SELVONO.OnlineUpdate.SELRETORControlService.IOnlineUpdateService.CheckConnectionServer
            Return MyBase.Channel.CheckConnectionServer
        End Function
        
        ''' <summary>
        ''' Sends the caller's version as three Integers. The reply's isSuccess and result tell
        ''' whether a version record came back.
        ''' </summary>
        Public Function CheckNewUpdate(ByVal pApplicationId As String, ByVal pMajor As Integer, ByVal pBuild As Integer, ByVal pRevision As Integer) As SELVONO.OnlineUpdate.SELRETORControlService.resultCheckNewUpdate Implements SELVONO.OnlineUpdate.SELRETORControlService.IOnlineUpdateService.CheckNewUpdate
            Return MyBase.Channel.CheckNewUpdate(pApplicationId, pMajor, pBuild, pRevision)
        End Function
        
        ''' <summary>
        ''' Takes a Decimal id. The reply can hold several file entries for this one call, each with
        ''' its own bytes.
        ''' </summary>
        Public Function getFileUpdate(ByVal pFileRowId As Decimal) As SELVONO.OnlineUpdate.SELRETORControlService.ResultGetFileUpdate Implements SELVONO.OnlineUpdate.SELRETORControlService.IOnlineUpdateService.getFileUpdate
            Return MyBase.Channel.getFileUpdate(pFileRowId)
        End Function
    End Class
    
    
    ''' <summary>
    ''' ConfigurationName is the contract string that config endpoint elements must name. Each
    ''' Action and ReplyAction below must equal the service's values, or the service cannot dispatch
    ''' the request and the proxy rejects the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SELRETORControlService.IOnlineUpdateService")>  _
    Public Interface IOnlineUpdateService
        
        ''' <summary>
        ''' Takes no parameters; the reply is resultDataContract, whose value is required.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOnlineUpdateService/CheckConnectionServer", ReplyAction:="http://tempuri.org/IOnlineUpdateService/CheckConnectionServerResponse")>  _
        Function CheckConnectionServer() As SELVONO.OnlineUpdate.SELRETORControlService.resultDataContract
        
        ''' <summary>
        ''' Parameter names become the request's element names, so renaming pApplicationId, pMajor,
        ''' pBuild or pRevision changes the message the service receives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOnlineUpdateService/CheckNewUpdate", ReplyAction:="http://tempuri.org/IOnlineUpdateService/CheckNewUpdateResponse")>  _
        Function CheckNewUpdate(ByVal pApplicationId As String, ByVal pMajor As Integer, ByVal pBuild As Integer, ByVal pRevision As Integer) As SELVONO.OnlineUpdate.SELRETORControlService.resultCheckNewUpdate
        
        ''' <summary>
        ''' The Decimal parameter is serialized as xs:decimal. The service must expect that type for
        ''' pFileRowId, or the request does not bind to its parameter.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOnlineUpdateService/getFileUpdate", ReplyAction:="http://tempuri.org/IOnlineUpdateService/getFileUpdateResponse")>  _
        Function getFileUpdate(ByVal pFileRowId As Decimal) As SELVONO.OnlineUpdate.SELRETORControlService.ResultGetFileUpdate
    End Interface
End Namespace
