Option Strict Off
Option Explicit On

Namespace UserOfSMS

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AddNewUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the call's return values in order, with slot 0 the result and slot 1 the message
        ''' text. The array reference is stored as given, not copied, so later changes to that array
        ''' show through both properties.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly can build these args. The
        ''' error, cancellation flag and user state go to AsyncCompletedEventArgs, which exposes
        ''' them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' the call failed, or an InvalidOperationException when it was cancelled, so no
                ' slot is read on either path.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off the Object slot is converted at run time. For results {7,
                ' "ok"} Result is 7, and for {Nothing, "ok"} it is 0, so an empty slot reads the
                ' same as a real 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 must exist. An array shorter than two entries makes this throw
                ' IndexOutOfRangeException, and a Nothing array throws NullReferenceException.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ActivateUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the other integer-result args: the integer at index 0 and the text at
        ''' index 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The user state passes through unchanged, so a caller that starts several calls can
            ' tell their completions apart by it.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Error is tested before Cancelled, so a call that both failed and was cancelled
                ' raises the wrapped error.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot comes back as Nothing, not as an empty string, so callers test
                ' for Nothing before using the text.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DeActivateUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The constructor does no checks. A Nothing results array is accepted here and fails only
        ''' when a property indexes it.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' A boxed Integer is unboxed directly. A slot of another type, such as a numeric
                ' string, is converted by Visual Basic's run-time rules, and one that cannot
                ' convert throws InvalidCastException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Each read repeats the error check, so nothing is cached and every access on a
                ' failed call throws again.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetUserIDByUserNameAndPasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 may be empty here, and the nullable result keeps that visible.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As System.Nullable(Of Integer)
            Get
                Me.RaiseExceptionIfNecessary
                ' Unlike the plain Integer results, a Nothing slot gives a Nullable with no value,
                ' so HasValue tells an empty slot from a stored 0. For results {12, ""}
                ' Result.Value is 12.
                Return CType(Me.results(0),System.Nullable(Of Integer))
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The message still comes from slot 1, as in the non-nullable variants.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IncreaseUserCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots again. The properties read them by fixed index, so the order in which the
        ''' array is filled decides what each returns.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' To read anything without an exception, a handler checks e.Error and e.Cancelled
                ' before touching Result.
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' For results {0, "text"} Result is 0 and this returns "text".
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IncreaseUserCreditAndFixSmsTariffCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same integer-and-text shape as IncreaseUserCreditCompletedEventArgs, kept as a separate
        ''' type, so each completed event has its own args class.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Values pass through with only the cast applied, so any meaning given to
                ' particular integers lies with the code that reads them.
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' This is guarded like Result, so reading the message on a failed call throws as
                ' well.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class EditUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two-slot layout: the integer, then the text.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' For results {-1, Nothing} Result is -1 and message is Nothing. Negative numbers
                ' are returned as they are.
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The message text is read from index 1, after the same error and cancellation
                ' check.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetSmsTariffsOfAUserCategoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Here slot 0 holds an array of SMSTariff rather than a scalar.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As SMSTariff()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast does not copy, so each read returns the same array instance held in the
                ' slot. A Nothing slot stays Nothing, so callers check it before looping, because
                ' For Each over Nothing throws NullReferenceException.
                Return CType(Me.results(0),SMSTariff())
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The text is at index 1, as in the scalar variants.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetSmsTariffDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an SMSTariffDetail array and slot 1 the text.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As SMSTariffDetail()
            Get
                Me.RaiseExceptionIfNecessary
                ' A slot holding an array of an unrelated element type fails this cast with
                ' InvalidCastException. An empty array and Nothing are different results, and only
                ' the former has a Length of 0.
                Return CType(Me.results(0),SMSTariffDetail())
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Guarded read of slot 1.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCreditArticlesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The only three-slot layout here: the articles at 0, countOfAll at 1 and the message at
        ''' 2.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As UserCreditArticle()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the UserCreditArticle array from slot 0; Nothing stays Nothing.
                Return CType(Me.results(0),UserCreditArticle())
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property countOfAll() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' The count comes from its own slot, not from the length of Result, so the two can
                ' differ. An empty slot converts to 0, so for {articles, Nothing, ""} countOfAll
                ' is 0 whatever the array holds.
                Return CType(Me.results(1),Integer)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' In this class the message sits at index 2, not 1. A two-entry array makes this
                ' throw IndexOutOfRangeException while Result and countOfAll still work.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetUserDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds one UserDetails object, not an array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As UserDetails
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot returns Nothing, so callers check it before reading from it. A
                ' slot holding another type throws InvalidCastException.
                Return CType(Me.results(0),UserDetails)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The text is at index 1.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetUsersActiveSmsTariffDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an array of UserActiveSMSTariff.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As UserActiveSMSTariff()
            Get
                Me.RaiseExceptionIfNecessary
                ' Same array cast as the tariff args: no copy is made, and Nothing stays Nothing.
                Return CType(Me.results(0),UserActiveSMSTariff())
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The message comes from slot 1 after the usual guard.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LogginCustomerClubCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a single UserCustomerClubDetails object.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As UserCustomerClubDetails
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when the slot is empty. An object of another type throws
                ' InvalidCastException.
                Return CType(Me.results(0),UserCustomerClubDetails)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The text is at index 1.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class InserNewContactCustomerClubCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The integer-and-text layout matches InsertNewContactCustomerClubCompletedEventArgs
        ''' further down, but the two are distinct types, so a handler typed for one does not accept
        ''' the other.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty slot reads as 0, the same as a stored 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Guarded read of the text at index 1.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DeleteContactCustomerClubCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots, the integer then the text, with the same guard on each read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' For results {1, "x"} Result is 1. A failed call throws here instead.
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateCustomerClubInfoWithMobileNoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same two-slot integer layout as the other contact args.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the integer from slot 0 after the error and cancellation check; Nothing
                ' becomes 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class InsertNewContactCustomerClubCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots: the integer, then the text.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the integer from slot 0 after the error and cancellation check; Nothing
                ' becomes 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class InsertNewCustomerClubContactToCategoryIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Integer-and-text layout, read by fixed index.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' For results {5, Nothing} Result is 5 and message is Nothing.
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCustomerClubCategoriesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an array of CustomerClubCategory.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As CustomerClubCategory()
            Get
                Me.RaiseExceptionIfNecessary
                ' No copy is made and Nothing stays Nothing, so an empty slot must be handled
                ' before indexing.
                Return CType(Me.results(0),CustomerClubCategory())
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCustomerClubContactsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an array of ContactCustomerClub.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As ContactCustomerClub()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast returns the slot's own array, so every read gives the same instance.
                Return CType(Me.results(0),ContactCustomerClub())
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DeleteContactFromCustomerClubCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Here slot 0 holds a Boolean.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Converting to Boolean turns Nothing into False and a nonzero number into True,
                ' so an empty slot reads the same as a False reply. For {True, "ok"} Result is
                ' True.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateCustomerClubContactCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Boolean at index 0, text at index 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A False result may come from an empty slot as well as from a stored False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ExistMobileInCustomerClubCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Boolean-and-text layout like the other yes-or-no args.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Because Nothing converts to False, an empty slot here reads the same as a stored
                ' False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The text is still read from slot 1 and needs the array to have two entries.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SearchUsersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an array of UserDetails, one element per user returned.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As UserDetails()
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty array and Nothing are distinct results here. Only the empty array can
                ' be looped over safely.
                Return CType(Me.results(0),UserDetails())
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAllProvincesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an array of Province.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Province()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the slot's array without copying; Nothing stays Nothing.
                Return CType(Me.results(0),Province())
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAllCitiesOfAProvinceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an array of City.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As City()
            Get
                Me.RaiseExceptionIfNecessary
                ' Same array cast, with the error check done first.
                Return CType(Me.results(0),City())
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAllFamiliarityMethodsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an array of FamiliarityMethod.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As FamiliarityMethod()
            Get
                Me.RaiseExceptionIfNecessary
                ' An array of an unrelated element type in slot 0 throws InvalidCastException
                ' here.
                Return CType(Me.results(0),FamiliarityMethod())
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetUserCategoriesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an array of UserCategory.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As UserCategory()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast returns the slot's own array; an empty slot gives Nothing.
                Return CType(Me.results(0),UserCategory())
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCodeReaderCorrectReplyItemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds an array of CodeReaderReply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As CodeReaderReply()
            Get
                Me.RaiseExceptionIfNecessary
                ' Same array cast as the other list results: no copy is made, and Nothing stays
                ' Nothing.
                Return CType(Me.results(0),CodeReaderReply())
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SignUpCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Boolean at index 0, text at index 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty slot converts to False, the same as a stored False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SignUpFromMessageBankCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same Boolean-and-text layout as SignUpCompletedEventArgs, as a separate type.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' For {False, "text"} Result is False and message is "text".
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SignUpFromElecomp2016CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Boolean-and-text layout.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading this on a cancelled call throws InvalidOperationException instead of
                ' returning False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SignUpFromNewSMSirCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Boolean-and-text layout, read by fixed index.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing in slot 0 reads as False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    '<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendForgottenPasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Boolean at index 0, text at index 1, guarded like every other property here.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A failed call throws here rather than returning False, so checking e.Error first
                ' is the only way to tell a failure from a False reply.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        '<remarks/>
        Public ReadOnly Property message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The message needs a second array entry; a one-entry array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

End Namespace
