' Carries the outcome of finished asynchronous web service calls so a completion handler can read
' typed values from them. Each class derives from AsyncCompletedEventArgs and is built from an
' Object array of results, plus the error, cancellation flag and caller state of the call. Its
' properties read fixed positions in that array and cast them to the declared type. Every getter
' first calls RaiseExceptionIfNecessary, so a failed or cancelled call surfaces as an exception
' rather than as a default value. Whoever fills the array must follow the slot order each class
' reads, with slot 0 always read by Result.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CS_WebService
    
    ''' <summary>
    ''' Outcome of the error-report call: one Boolean in slot 0. The constructor is Friend, so only
    ''' code in the same assembly can build it. DebuggerStepThrough makes the debugger step over its
    ''' members instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendErrorRptCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw values of the finished call, held by reference. Assigning the array does not copy
        ''' it, so later changes by whoever passed it in show up through the properties.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Hands exception, cancelled and userState to the base class, which exposes them as Error,
        ''' Cancelled and UserState. Nothing here checks results, so an array that is Nothing or too
        ''' short fails only when a property is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws before any slot is touched. If Error is set, it throws a
                ' TargetInvocationException wrapping that error. Otherwise, if Cancelled is True,
                ' it throws InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Option Strict On forbids implicit narrowing from Object, so an explicit CType is
                ' needed. A slot holding Nothing converts to False rather than failing. An empty
                ' array throws IndexOutOfRangeException here.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result of the cell e-mail lookup, unpacked from three slots: the Boolean outcome at 0,
    ''' SMSEmail at 1 and SMSrtn at 2. The array passed in therefore needs at least three elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCellEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Read by all three properties of this class, each at its own fixed index.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The array is kept as passed; its length is checked only when a getter indexes into it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' The check runs on every property read, not once per object, so each getter
                ' guards on its own against handing out values from a failed call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 1 cast to String. A slot holding Nothing comes back as Nothing, so callers should
        ''' test for it before calling string members.
        ''' </summary>
        Public ReadOnly Property SMSEmail() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 2. It can be read without reading Result first, because each getter repeats the
        ''' error and cancellation check.
        ''' </summary>
        Public ReadOnly Property SMSrtn() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result of sending a text message, laid out as a Boolean outcome at 0, an Integer code at 1
    ''' and a String at 2. The class right below uses the identical layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendTxtCommunicationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The base class keeps exception and cancelled. Reading any property of this class on a
        ''' failed call throws instead of returning slot values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed Integer despite the str prefix. CType converts the slot at run time: a boxed 3
        ''' gives 3, a String "12" gives 12, Nothing gives 0, and non-numeric text throws
        ''' InvalidCastException.
        ''' </summary>
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 2, after the code at slot 1. An array of two elements fails here with
        ''' IndexOutOfRangeException while Result and strReturnCode still work.
        ''' </summary>
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same three-slot shape as SendTxtCommunicationCompletedEventArgs. The two classes share no
    ''' base type beyond AsyncCompletedEventArgs, so a handler written for one cannot be given the
    ''' other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendTxtCommunicationTwilioCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' userState is whatever object the caller passed when starting the call. It comes back
        ''' unchanged through UserState, which lets one handler tell several pending calls apart.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 0 holds the Boolean outcome in this class as in every class here except
                ' GetSSOtokenCompletedEventArgs.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1, converted to Integer. A Boolean or String in this slot is converted
                ' rather than rejected, so a wrong slot order can go unnoticed instead of
                ' throwing.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2, the last slot this class reads.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Ten-slot result of applying a text template. Result is at 0, seven String values fill slots
    ''' 1 to 7, and the Integer code and String message sit at 8 and 9. The array must hold all ten,
    ''' since strReturn reads index 9.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ApplyTextTemplateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Must hold at least ten elements for every getter of this class to succeed.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Slot 0. Reading it alone needs only a one-element array.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 1, the first of the seven String values that come between Result and the code.
        ''' </summary>
        Public ReadOnly Property EmailSubject() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 2; Nothing passes through unchanged.
        ''' </summary>
        Public ReadOnly Property EmailBody() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 3, returned as a single String. Any structure inside it is left to the caller to
        ''' parse.
        ''' </summary>
        Public ReadOnly Property CompletedTasks() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 4.
        ''' </summary>
        Public ReadOnly Property EmailTo() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(4),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 5, directly after EmailTo at 4.
        ''' </summary>
        Public ReadOnly Property EmailCC() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(5),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 6.
        ''' </summary>
        Public ReadOnly Property AdditionalEmails() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(6),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 7, the last String before the numeric code.
        ''' </summary>
        Public ReadOnly Property AttachmentList() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(7),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Index 8 here, not 1 as in the three-slot classes, because seven String slots come
        ''' between Result and the code.
        ''' </summary>
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(8),Integer)
            End Get
        End Property
        
        ''' <summary>
        ''' Last slot. With a nine-element array, this getter alone fails with
        ''' IndexOutOfRangeException while all the others still return values.
        ''' </summary>
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(9),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike the other classes here, Result is a String rather than a Boolean, and only slot 0 is
    ''' ever read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSSOtokenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' A one-element array is enough, because no getter of this class reads beyond index 0.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' A failed or cancelled call throws here instead of yielding a String, so reaching
                ' the next line means Error is not set and Cancelled is False.
                Me.RaiseExceptionIfNecessary
                ' CType leaves a String as it is and returns Nothing for an empty slot. A
                ' non-String value, such as a boxed 5, is converted to its text, "5".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Two-slot result of the login check: a Boolean at 0 and rtnstr at 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ckUserLoginCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Slot 0. It converts to False when the slot holds Nothing, so a missing value reads like
        ''' a negative outcome.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 1, the last one read by this class.
        ''' </summary>
        Public ReadOnly Property rtnstr() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Four-slot layout shared by several classes below: a Boolean at 0, an Integer code at 1, a
    ''' String at 2 and a DataSet at 3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFileListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Needs at least four elements for dsReturnDataSet to be readable.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1, converted to Integer by run-time conversion rather than by a plain
                ' cast.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        ''' <summary>
        ''' DataSet is a reference type, so CType succeeds only if the slot already holds a DataSet.
        ''' Nothing passes through as Nothing, and any other object throws InvalidCastException.
        ''' </summary>
        Public ReadOnly Property dsReturnDataSet() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the same DataSet instance that sits in the array, not a copy. Changes
                ' made through one reader are seen by every other holder of that array.
                Return CType(Me.results(3),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same four-slot layout as GetFileListCompletedEventArgs, but a separate type. Handlers typed
    ''' for one cannot receive the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFileList201910CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' exception, cancelled and userState go to the base class; results stays here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0, converted to Boolean.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 as Integer. Reading it after a cancelled call throws
                ' InvalidOperationException like every other getter here.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2 as String.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        Public ReadOnly Property dsReturnDataSet() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3. Test the returned value for Nothing before reading its tables.
                Return CType(Me.results(3),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Four-slot layout again. Result at 0 is read independently of the code at 1, so a handler
    ''' that checks only one of them never looks at the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCompleteTasksCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The results array is stored without validation; a wrong length shows up only at read
        ''' time.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 as Integer; Nothing gives 0.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        Public ReadOnly Property dsReturnDataSet() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3, the DataSet. A value of any other type throws InvalidCastException.
                Return CType(Me.results(3),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Four-slot layout. If the call was cancelled, reading any property here, even
    ''' dsReturnDataSet, throws InvalidOperationException, so check Cancelled on the arguments first
    ''' to avoid it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTemplateAccessCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Arguments reach the base class before results is stored, so Error and Cancelled are set
        ''' as soon as construction ends.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        Public ReadOnly Property dsReturnDataSet() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3. The same reference is returned on every read.
                Return CType(Me.results(3),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Four-slot layout, identical in shape to the class that follows. Moving values between the
    ''' two means copying each property, since neither type converts to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OutlookFileDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The same constructor shape is used by every class in this namespace.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 as Boolean.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 as Integer.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2 as String.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        Public ReadOnly Property dsReturnDataSet() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3 as DataSet, or Nothing when the slot is empty.
                Return CType(Me.results(3),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Four-slot layout matching the class above: a Boolean, an Integer code, a String and a
    ''' DataSet at 0 to 3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OutlookFileDataTextCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0. As in every getter here, a set Error makes the call above throw a
                ' TargetInvocationException with that error as its inner exception.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        Public ReadOnly Property dsReturnDataSet() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3.
                Return CType(Me.results(3),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Four-slot layout. The closing-email class right after it reads the same indexes with the
    ''' same types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetClosingPartiesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores results by reference; the caller keeps the ability to change it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1, run-time converted to Integer.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        Public ReadOnly Property dsReturnDataSet() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3, the DataSet, or Nothing.
                Return CType(Me.results(3),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Four-slot layout identical to GetClosingPartiesCompletedEventArgs, kept as a distinct type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetClosingEmailPartiesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        Public ReadOnly Property dsReturnDataSet() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3.
                Return CType(Me.results(3),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Four-slot layout: a Boolean, an Integer code, a String and a DataSet. The DataSet at 3 needs
    ''' an array of at least four elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDocumentTemplatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        Public ReadOnly Property dsReturnDataSet() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3. Returned as stored, with no copy and no empty-set substitute for
                ' Nothing.
                Return CType(Me.results(3),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Three-slot result with no DataSet: a Boolean at 0, an Integer code at 1 and a String at 2. A
    ''' three-element array satisfies every getter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 as Integer. Non-numeric text in this slot throws InvalidCastException.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2, the highest index read by this class.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Three-slot layout, matching the class after it. Each of the two is built only from its own
    ''' completion event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateEmailCommunication2020CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Three-slot layout: a Boolean, an Integer code and a String at 0, 1 and 2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateEmailCommunicationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Three-slot result of adding a document, laid out like the upload and replace classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddDocumentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Three-slot result of replacing a document: a Boolean, an Integer code and a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReplaceDocumentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Ten-slot layout, the same as ApplyTextTemplateCompletedEventArgs: Result at 0, seven Strings
    ''' at 1 to 7, the code at 8 and the message at 9.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ApplyEmailTemplateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property EmailSubject() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1, the first of the String values.
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        Public ReadOnly Property EmailBody() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        Public ReadOnly Property CompletedTasks() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3.
                Return CType(Me.results(3),String)
            End Get
        End Property
        
        Public ReadOnly Property EmailTo() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 4.
                Return CType(Me.results(4),String)
            End Get
        End Property
        
        Public ReadOnly Property EmailCC() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 5.
                Return CType(Me.results(5),String)
            End Get
        End Property
        
        Public ReadOnly Property AdditionalEmails() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 6.
                Return CType(Me.results(6),String)
            End Get
        End Property
        
        Public ReadOnly Property AttachmentList() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 7.
                Return CType(Me.results(7),String)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 8, as in the text-template class, because seven String slots precede it.
                Return CType(Me.results(8),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 9, the last slot; the array needs ten elements for this read.
                Return CType(Me.results(9),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Eleven-slot layout. MissingMergeDS at index 8 pushes the code to 9 and the message to 10,
    ''' whereas ApplyEmailTemplateCompletedEventArgs reads them at 8 and 9. Handing this class a
    ''' ten-element array built for that one makes strReturn throw and makes strReturnCode try to
    ''' convert the message text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ApplyEmailTemplate2022CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Needs at least eleven elements, one more than the ten-slot template classes.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property EmailSubject() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1.
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        Public ReadOnly Property EmailBody() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        Public ReadOnly Property CompletedTasks() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3.
                Return CType(Me.results(3),String)
            End Get
        End Property
        
        Public ReadOnly Property EmailTo() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 4.
                Return CType(Me.results(4),String)
            End Get
        End Property
        
        Public ReadOnly Property EmailCC() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 5.
                Return CType(Me.results(5),String)
            End Get
        End Property
        
        Public ReadOnly Property AdditionalEmails() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 6.
                Return CType(Me.results(6),String)
            End Get
        End Property
        
        Public ReadOnly Property AttachmentList() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 7.
                Return CType(Me.results(7),String)
            End Get
        End Property
        
        Public ReadOnly Property MissingMergeDS() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 8, which here holds a DataSet rather than the Integer code. A boxed
                ' Integer in this slot throws InvalidCastException.
                Return CType(Me.results(8),System.Data.DataSet)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 9, shifted one place by the DataSet at 8.
                Return CType(Me.results(9),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 10, the last slot. A ten-element array fails here with
                ' IndexOutOfRangeException.
                Return CType(Me.results(10),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Four-slot layout: a Boolean at 0, an Integer code at 1, a String at 2 and a DataSet at 3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFileDocumentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property strReturnCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        Public ReadOnly Property strReturn() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        Public ReadOnly Property dsReturnDataSet() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3. Nothing is returned as Nothing, and any non-DataSet value throws
                ' InvalidCastException.
                Return CType(Me.results(3),System.Data.DataSet)
            End Get
        End Property
    End Class
    
End Namespace
