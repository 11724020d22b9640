' Carries the outcome of an asynchronous getLicence call; the base class keeps error, cancellation
' and user state, while the results array holds the returned licence string.
Option Strict On
Option Explicit On


Namespace OnlineLicenceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getLicenceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled, so Result never yields a value from
                ' an unsuccessful operation.
                Me.RaiseExceptionIfNecessary
                ' Only the first element is read and cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
