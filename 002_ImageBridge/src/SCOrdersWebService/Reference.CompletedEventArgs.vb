Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace SCOrdersWebService

    ''' <summary>
    ''' Completion data of the asynchronous calls whose completion types the handler delegates in
    ''' Reference.EnumsAndDelegates.vb name. Their result types are not in this reference, so Result is an Object.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AssignParentSkuToShadowSkuCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        ''' <summary>
        ''' Holds what the completed call returned, in the order the proxy produced it: the method's
        ''' return value at index 0, followed by any ByRef outputs. Only the first element is read
        ''' here, through Result.
        ''' </summary>
        Private results() As Object
        ''' <summary>
        ''' Friend, so only code inside this assembly can build one. exception, cancelled and
        ''' userState go to the base class, which exposes them read-only as Error, Cancelled and
        ''' UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored with no check, so a Nothing or empty array causes no trouble until Result
            ' indexes it. MyBase.New has to come first, as VB requires.
            Me.results = results
        End Sub
        ''' <summary>
        ''' Typed Object, so the handler casts it to the type it expects. A wrong guess fails with
        ''' InvalidCastException at that cast, not in this getter.
        ''' </summary>
        Public ReadOnly Property Result() As Object
            Get
                ' Runs before the indexing. It throws a TargetInvocationException with Error as
                ' InnerException when the call failed, or else an InvalidOperationException when
                ' the call was cancelled, so a handler should test e.Error and e.Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' Reached only for a call that neither failed nor was cancelled; an empty results
                ' array would throw IndexOutOfRangeException here.
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Built like the class above. DebuggerStepThroughAttribute makes the debugger step over its
    ''' constructor and Result getter instead of into them, so breakpoints belong in the handler.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AsynchronousTestCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing is cached: each read returns the same element, because results is
                ' private and never reassigned after construction.
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' DesignerCategoryAttribute("code") makes the IDE open this file in the code editor rather
    ''' than trying a component designer on it.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AuthenticateCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                ' Every read repeats this check, so reading Result twice after a failure throws
                ' twice. Test Error once and copy Result into a typed local.
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' UserState is the object the caller supplied when it started the call. With several calls of
    ''' this kind in flight, it tells the handler which one finished.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Authenticate_And_GetWarehousesCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' When both Error and Cancelled are set, RaiseExceptionIfNecessary reports Error first. A
    ''' handler that catches only InvalidOperationException misses that case.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Authenticate_SkustackCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' To reach the service's own fault, such as a SoapException, a handler that catches the
    ''' TargetInvocationException from Result reads its InnerException.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AutoPick_ForCrossDockCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Like every completion class here, it has no Serializable attribute, unlike the response
    ''' classes at the end of this file, so binary serialization of it would fail.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Brands_CreateNewCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' Under Option Strict Off a caller may assign this Object straight to a typed
                ' variable. The conversion is then checked only at run time.
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The constructor takes results, exception, cancelled and userState in the same order in every
    ''' class here, so the same four values can be passed to any of them alike.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Brands_DeleteCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Error holds the exception the constructor received. When it is Nothing and Cancelled is
    ''' False, Result returns results(0) unchanged.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Brands_GetByIDCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result is ReadOnly and results is Private, and every handler of one event gets the same
    ''' instance, so no handler can change the value the next one reads.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Brands_GetByNameCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Nothing in the class checks what kind of object sits at index 0; whatever the proxy placed
    ''' there is returned as is.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Brands_ListALLCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' If results is Nothing, the read at index 0 throws NullReferenceException, which a handler
    ''' can tell apart from the TargetInvocationException thrown for a failed call.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BuildPalletCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' These classes share no base beyond AsyncCompletedEventArgs. One handler for several calls
    ''' can read Error and Cancelled through that base type, but it must know the concrete type to
    ''' reach Result.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BulkUpdateFieldsQueueSmartWithJobIDCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The base class's members are enough to report failure or cancellation; Result is needed only
    ''' to read the returned value.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BulkUpdate_DownloadFileCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' RaiseExceptionIfNecessary is Protected in the base class, which is why only this getter, not
    ''' outside code, can call it.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BulkUpdate_GetLogDetailsCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Reading Error or Cancelled never throws; only Result does. Code that logs a failed call
    ''' should therefore read Error directly.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BulkUpdate_GetLogsCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Me.results and the constructor parameter results differ only by the Me qualifier, which the
    ''' assignment needs to reach the field.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckForKitParentLotNumberAndDisassembleCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Cancelled reports only what the constructor received; this class itself never cancels
    ''' anything.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ClearCacheCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Near names are still distinct types, so a handler written for ClearCacheCompletedEventArgs
    ''' does not accept this one.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ClearCacheSkustackCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' One instance exists per completed call. A handler may keep it, since none of its values
    ''' change after construction.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ClientSettings_EnableWarehouseBinsCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same contract as the classes above: test Error and Cancelled, then cast Result.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConvertCurrencyCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Private results() As Object
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), Serializable(), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code"), XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class WarehouseInventoryTransferRequest_SetShipped_Response
    End Class

    <CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), Serializable(), DebuggerStepThroughAttribute(), ComponentModel.DesignerCategoryAttribute("code"), XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Partial Public Class WarehouseInventoryTransferRequest_SetShipped_Response2
    End Class

End Namespace
