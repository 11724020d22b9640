' Holds the serialized request bodies and the completion-event arguments for a remote service's
' calls. Each request body class carries three strings that a DataContract serializer writes in a
' fixed order, with the third value varying by operation. The caller can fill the fields through
' the three-argument constructor or set them one by one after the parameterless one. Each
' event-args class stores the object array passed to it and returns element 0 as a string, but
' only after the base class has confirmed that the call neither failed nor was cancelled.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace OnlineLicenceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://vendor.example/")>  _
    Partial Public Class saveMiseEnPageRequestBody
        
        ''' <summary>
        ''' EmitDefaultValue false means a field left as Nothing is omitted from the serialized body
        ''' instead of being written as a nil element, and Order 0 places this member first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public nomUsager As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public motPasse As String
        
        ''' <summary>
        ''' Order 2 puts this member last, after nomUsager and motPasse, whatever the declaration
        ''' order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public xmlMiseEnPage As String
        
        ''' <summary>
        ''' With this constructor all three fields stay Nothing, so none of them is emitted until it
        ''' is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Each parameter shares its field's name, so Me. is needed to reach the field rather than
        ''' the parameter.
        ''' </summary>
        Public Sub New(ByVal nomUsager As String, ByVal motPasse As String, ByVal xmlMiseEnPage As String)
            MyBase.New
            Me.nomUsager = nomUsager
            Me.motPasse = motPasse
            Me.xmlMiseEnPage = xmlMiseEnPage
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://vendor.example/")>  _
    Partial Public Class getMiseEnPageRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public nomUsager As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public motPasse As String
        
        ''' <summary>
        ''' The third slot differs per request class, and here it carries md5CurrentMiseEnPage at
        ''' Order 2.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public md5CurrentMiseEnPage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal nomUsager As String, ByVal motPasse As String, ByVal md5CurrentMiseEnPage As String)
            MyBase.New
            Me.nomUsager = nomUsager
            Me.motPasse = motPasse
            Me.md5CurrentMiseEnPage = md5CurrentMiseEnPage
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://vendor.example/")>  _
    Partial Public Class getLicenceRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public nomUsager As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public motPasse As String
        
        ''' <summary>
        ''' In this body the third slot, at Order 2, is IDCM.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public IDCM As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal nomUsager As String, ByVal motPasse As String, ByVal IDCM As String)
            MyBase.New
            Me.nomUsager = nomUsager
            Me.motPasse = motPasse
            Me.IDCM = IDCM
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class saveMiseEnPageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array comes from the caller unchanged, and Result reads only its first element.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, the cancel flag and the user state, and Result
            ' checks these before touching results.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' This throws a TargetInvocationException wrapping Error when an error is set, or
                ' an InvalidOperationException when Cancelled is True, so a failed call never
                ' exposes results.
                Me.RaiseExceptionIfNecessary
                ' Under Option Strict On the cast must be explicit. A non-string element raises
                ' InvalidCastException, a Nothing element yields Nothing, and an empty or Nothing
                ' array throws on indexing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class getMiseEnPageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Nothing is cached here, so every read repeats the error check and the cast.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class getLicenceDemoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' For example, with results {"abc"} and no error, Result returns "abc". With
                ' cancelled True it throws even though element 0 holds a value.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class getLicenceDemoV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' This matches the other event-args constructors, and any array with a string at index 0
        ''' satisfies Result.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
