' Gives each order row typed read and write access to its order columns, including tax, shipping,
' reminder, confirmation, referral, import and address values, on top of the untyped storage of a
' DataRow. Every getter finds its DataColumn through the row's tableOrder reference, reads the
' value through the row indexer and casts it to the property's type. A DBNull in the cell makes
' that cast throw InvalidCastException, which is rethrown as StrongTypingException naming the
' column and keeping the original as InnerException. Every setter boxes the value and writes it
' back through the same indexer, so DataTable validation, change tracking and column events still
' apply.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SCOrdersWebService
    
    Partial Public Class bvc_Order
        Inherits Global.System.Data.DataSet
        
        Partial Public Class OrderRow
            Inherits Global.System.Data.DataRow
            
            ''' <summary>
            ''' TaxRate is read as a Double: a cell holding 0.0825 returns 0.0825.
            ''' DebuggerNonUserCode makes the debugger step over this accessor when Just My Code is
            ''' on, and the same holds for every property below.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property TaxRate() As Double
                Get
                    ' The Try is needed because the indexer returns Object, and DBNull.Value
                    ' cannot be converted to Double.
                    Try 
                        ' Indexing by the DataColumn object rather than by name skips the name
                        ' lookup. It reads the row's current version, so on a deleted row it
                        ' throws DeletedRowInaccessibleException, which this Catch does not
                        ' intercept.
                        Return CType(Me(Me.tableOrder.TaxRateColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        ' Only InvalidCastException is translated; the original exception stays
                        ' reachable as InnerException for diagnosis.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'TaxRate' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The Double is boxed and handed to DataRow, which checks it against the
                    ' column and raises ColumnChanging and ColumnChanged. An attached Unchanged
                    ' row becomes Modified unless an edit is in progress.
                    Me(Me.tableOrder.TaxRateColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' CustomerServiceStatusDate returns a Date (System.DateTime) as stored, with no
            ''' time-zone or kind adjustment made here.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property CustomerServiceStatusDate() As Date
                Get
                    Try 
                        ' A stored DateTime is unboxed unchanged; DBNull cannot become a Date, so
                        ' an empty cell goes to the Catch.
                        Return CType(Me(Me.tableOrder.CustomerServiceStatusDateColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        ' Callers that allow an empty status date must test the cell for DBNull
                        ' before reading, or catch StrongTypingException.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerServiceStatusDate' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Only a real Date can be passed in, so this setter cannot clear the column to
                    ' DBNull.
                    Me(Me.tableOrder.CustomerServiceStatusDateColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' BackOrderNotifiedByEmail exposes a Boolean flag; an empty cell is not read as False
            ''' but raises an exception.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property BackOrderNotifiedByEmail() As Boolean
                Get
                    Try 
                        ' A boxed True or False converts directly; DBNull fails the cast and is
                        ' reported below.
                        Return CType(Me(Me.tableOrder.BackOrderNotifiedByEmailColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        ' The message and the caught type are the same across all accessors here,
                        ' so a handler can catch StrongTypingException once for any of them.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'BackOrderNotifiedByEmail' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Setting False stores a non-null False, which later reads back as False
                    ' instead of throwing.
                    Me(Me.tableOrder.BackOrderNotifiedByEmailColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' BackOrderNotifiedByPhone follows the same read rules as the email flag, and the two
            ''' columns are read and written independently.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property BackOrderNotifiedByPhone() As Boolean
                Get
                    Try 
                        ' DBNull is the only cell content that makes this getter take the error
                        ' path.
                        Return CType(Me(Me.tableOrder.BackOrderNotifiedByPhoneColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'BackOrderNotifiedByPhone' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Writing the same value that is already stored still goes through DataRow's
                    ' set path and its events.
                    Me(Me.tableOrder.BackOrderNotifiedByPhoneColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' CustomerIP is read as a String. An empty string is a stored value and is returned,
            ''' while DBNull throws.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property CustomerIP() As String
                Get
                    Try 
                        ' For an Object holding DBNull, CType to String throws
                        ' InvalidCastException rather than returning Nothing.
                        Return CType(Me(Me.tableOrder.CustomerIPColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' The thrown StrongTypingException replaces the cast error but keeps it as
                        ' InnerException.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerIP' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' If the column has a MaxLength, DataRow rejects a longer string with
                    ' ArgumentException and the cell keeps its old value.
                    Me(Me.tableOrder.CustomerIPColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' DeclaredValue is a Double: a stored 149.99 is returned as 149.99, with no rounding
            ''' done here.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property DeclaredValue() As Double
                Get
                    Try 
                        ' A boxed Double unboxes to the same bits; an empty cell sends control to
                        ' the Catch.
                        Return CType(Me(Me.tableOrder.DeclaredValueColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        ' DeclaredValue has no default of its own here; reading an empty cell
                        ' fails and never yields zero.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'DeclaredValue' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' DataColumn type checks run during assignment, so an invalid value is refused
                    ' before the row changes.
                    Me(Me.tableOrder.DeclaredValueColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' RequireDeliveryConfirmation exposes a Boolean requirement flag for the order row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property RequireDeliveryConfirmation() As Boolean
                Get
                    Try 
                        ' Only a non-null Boolean cell reaches the return; DBNull goes to the
                        ' Catch.
                        Return CType(Me(Me.tableOrder.RequireDeliveryConfirmationColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        ' The message literal is split with & over two lines; the joined text has
                        ' the same form as the other accessors.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'RequireDeliveryConfirmation' in table 'Order' is DBNull"& _ 
                                ".", e)
                    End Try
                End Get
                Set
                    ' Assigning True marks an attached, unedited row as Modified so a later
                    ' adapter update can pick it up.
                    Me(Me.tableOrder.RequireDeliveryConfirmationColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' RequireSignatureConfirmation is a Boolean column that is independent of the
            ''' delivery-confirmation flag above; nothing here ties one to the other.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property RequireSignatureConfirmation() As Boolean
                Get
                    Try 
                        ' Each read looks up the column afresh through tableOrder, so no value is
                        ' cached in the row object.
                        Return CType(Me(Me.tableOrder.RequireSignatureConfirmationColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        ' This message is also built from two joined literals, and its wording
                        ' still names the column and the 'Order' table.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'RequireSignatureConfirmation' in table 'Order' is DBNull"& _ 
                                ".", e)
                    End Try
                End Get
                Set
                    ' This writes only this column; other confirmation columns are left untouched.
                    Me(Me.tableOrder.RequireSignatureConfirmationColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' ShipViaEndicia is a Boolean flag for the order row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ShipViaEndicia() As Boolean
                Get
                    Try 
                        ' An empty cell cannot convert to Boolean and is reported as
                        ' StrongTypingException instead of defaulting to False.
                        Return CType(Me(Me.tableOrder.ShipViaEndiciaColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ShipViaEndicia' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The boxed flag is stored through DataRow and raises its column-change
                    ' events.
                    Me(Me.tableOrder.ShipViaEndiciaColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' ShippingWeight is a Double with no unit conversion: a stored 2.5 returns 2.5.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ShippingWeight() As Double
                Get
                    Try 
                        ' Unboxing the Double throws InvalidCastException only when the cell holds
                        ' DBNull.
                        Return CType(Me(Me.tableOrder.ShippingWeightColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingWeight' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Any finite or non-finite Double is passed to DataRow unchecked here; range
                    ' rules, if any, belong to the column.
                    Me(Me.tableOrder.ShippingWeightColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' InsuranceTotal is a Double amount read straight from the row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property InsuranceTotal() As Double
                Get
                    Try 
                        ' A stored 3.75 returns 3.75; DBNull falls through to the Catch.
                        Return CType(Me(Me.tableOrder.InsuranceTotalColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InsuranceTotal' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The amount is written as given; this setter does no rounding or currency
                    ' handling.
                    Me(Me.tableOrder.InsuranceTotalColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' InsuranceID is an Integer column; reading a stored 12 returns 12.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property InsuranceID() As Integer
                Get
                    Try 
                        ' CType from Object to Integer succeeds for a stored Int32; DBNull makes
                        ' it throw.
                        Return CType(Me(Me.tableOrder.InsuranceIDColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InsuranceID' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The Integer is boxed and stored, and the DataTable's constraints are checked
                    ' on assignment.
                    Me(Me.tableOrder.InsuranceIDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' FeedBackRemindersCount is an Integer counter that callers read and write through
            ''' this property.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property FeedBackRemindersCount() As Integer
                Get
                    Try 
                        ' There is no default here: an empty counter cell throws instead of
                        ' counting as 0.
                        Return CType(Me(Me.tableOrder.FeedBackRemindersCountColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'FeedBackRemindersCount' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Incrementing is the caller's job: read the value, add 1, assign it; nothing
                    ' here makes that read-modify-write atomic.
                    Me(Me.tableOrder.FeedBackRemindersCountColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' FeedBackRemindersLastSentOn returns the stored Date as it is.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property FeedBackRemindersLastSentOn() As Date
                Get
                    Try 
                        ' A DateTime cell unboxes directly; DBNull, such as before a first
                        ' reminder has been recorded, causes the exception.
                        Return CType(Me(Me.tableOrder.FeedBackRemindersLastSentOnColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'FeedBackRemindersLastSentOn' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Assigning a Date always leaves a non-null value, after which reads succeed.
                    Me(Me.tableOrder.FeedBackRemindersLastSentOnColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' PaymentRemindersLastSentOn follows the same Date rules as the feedback reminder
            ''' date, but in its own column.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property PaymentRemindersLastSentOn() As Date
                Get
                    Try 
                        ' Reading an empty date cell throws; test the cell for DBNull first if
                        ' that state is expected.
                        Return CType(Me(Me.tableOrder.PaymentRemindersLastSentOnColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentRemindersLastSentOn' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The new date goes into the row's current version and is checked against the
                    ' column during assignment.
                    Me(Me.tableOrder.PaymentRemindersLastSentOnColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' PaymentRemindersCount is an Integer counter stored apart from the feedback counter.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property PaymentRemindersCount() As Integer
                Get
                    Try 
                        ' A stored 3 returns 3; only DBNull takes the error path.
                        Return CType(Me(Me.tableOrder.PaymentRemindersCountColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentRemindersCount' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' No bound is applied here; any Integer, including a negative one, reaches
                    ' DataRow.
                    Me(Me.tableOrder.PaymentRemindersCountColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' IsWholeSaleOrder exposes a Boolean flag read from the row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property IsWholeSaleOrder() As Boolean
                Get
                    Try 
                        ' The cast requires a non-null Boolean cell; DBNull is reported through
                        ' StrongTypingException.
                        Return CType(Me(Me.tableOrder.IsWholeSaleOrderColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'IsWholeSaleOrder' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The assigned flag is stored as a boxed Boolean.
                    Me(Me.tableOrder.IsWholeSaleOrderColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' IsConfirmed is a Boolean; it is read and written separately from ConfirmedBy and
            ''' ConfirmedOn, and nothing here keeps the three in step.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property IsConfirmed() As Boolean
                Get
                    Try 
                        ' An empty cell throws instead of reading as unconfirmed.
                        Return CType(Me(Me.tableOrder.IsConfirmedColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'IsConfirmed' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Setting this flag does not update ConfirmedBy or ConfirmedOn; callers that
                    ' need all three must assign each one.
                    Me(Me.tableOrder.IsConfirmedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' ConfirmedBy is read as an Integer.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ConfirmedBy() As Integer
                Get
                    Try 
                        ' A stored 42 returns 42; DBNull throws through the Catch.
                        Return CType(Me(Me.tableOrder.ConfirmedByColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ConfirmedBy' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The Integer is written only to this column, and the other confirmation
                    ' columns are left as they were.
                    Me(Me.tableOrder.ConfirmedByColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' ConfirmedOn returns the stored Date for the confirmation.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ConfirmedOn() As Date
                Get
                    Try 
                        ' DBNull cannot convert to Date, so reading an empty cell throws.
                        Return CType(Me(Me.tableOrder.ConfirmedOnColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ConfirmedOn' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Assigning a Date replaces any earlier value in the row's current version.
                    Me(Me.tableOrder.ConfirmedOnColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' AllowCombineShipping is a Boolean flag read from the row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property AllowCombineShipping() As Boolean
                Get
                    Try 
                        ' The usual rule applies: a boxed Boolean returns, DBNull throws.
                        Return CType(Me(Me.tableOrder.AllowCombineShippingColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'AllowCombineShipping' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The flag is written through DataRow and raises its column-change events.
                    Me(Me.tableOrder.AllowCombineShippingColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' DropShipStatus is an Integer code; this accessor attaches no meaning to particular
            ''' values and returns whatever number is stored.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property DropShipStatus() As Integer
                Get
                    Try 
                        ' A stored 2 comes back as 2; an empty cell throws.
                        Return CType(Me(Me.tableOrder.DropShipStatusColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'DropShipStatus' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Any Integer is accepted here; checking which codes are allowed is left to
                    ' the caller or to the column.
                    Me(Me.tableOrder.DropShipStatusColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' SalesRepId is an Integer read from the row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property SalesRepId() As Integer
                Get
                    Try 
                        ' The cast works only when the cell is not DBNull; otherwise control goes
                        ' to the Catch.
                        Return CType(Me(Me.tableOrder.SalesRepIdColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'SalesRepId' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The Integer is stored as given; this setter does not check it against any
                    ' other table.
                    Me(Me.tableOrder.SalesRepIdColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' ReadyToShip is typed as Integer, not Boolean, so it returns the stored number, for
            ''' example 1 or 0, without interpreting it.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ReadyToShip() As Integer
                Get
                    Try 
                        ' Because the result is an Integer, a caller testing it must compare
                        ' numbers rather than treat it as a flag.
                        Return CType(Me(Me.tableOrder.ReadyToShipColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ReadyToShip' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Values other than 0 or 1 are not refused here and are stored as given.
                    Me(Me.tableOrder.ReadyToShipColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' ReadyToProcess is also an Integer and follows the same rules as ReadyToShip.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ReadyToProcess() As Integer
                Get
                    Try 
                        ' A stored 0 returns 0, which is distinct from an empty cell, which
                        ' throws.
                        Return CType(Me(Me.tableOrder.ReadyToProcessColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ReadyToProcess' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The number is boxed and written; DataRow performs any column checks.
                    Me(Me.tableOrder.ReadyToProcessColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' ReferralURL is a String returned exactly as stored, with no parsing or validation.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ReferralURL() As String
                Get
                    Try 
                        ' Only DBNull fails here; any stored text, including an empty string, is
                        ' returned.
                        Return CType(Me(Me.tableOrder.ReferralURLColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ReferralURL' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' String length is limited only by the column's MaxLength, if one is set.
                    Me(Me.tableOrder.ReferralURLColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' HowHeard is an Integer code that is passed through as stored.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property HowHeard() As Integer
                Get
                    Try 
                        ' A stored 5 returns 5; an empty cell throws through the Catch.
                        Return CType(Me(Me.tableOrder.HowHeardColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'HowHeard' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The code is stored as given, with no range check in this setter.
                    Me(Me.tableOrder.HowHeardColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' ParentOrderID is an Integer that is stored and returned as a plain number.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ParentOrderID() As Integer
                Get
                    Try 
                        ' An order without a parent value that holds DBNull throws here, so test
                        ' the cell for DBNull before reading.
                        Return CType(Me(Me.tableOrder.ParentOrderIDColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ParentOrderID' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Assigning an Integer stores it as given; any relation checks happen in
                    ' DataTable constraints, not in this code.
                    Me(Me.tableOrder.ParentOrderIDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' eBaySellingManagerSalesRecordNumber is typed as String, so numeric-looking values
            ''' keep their exact text, including any leading zeros.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property eBaySellingManagerSalesRecordNumber() As String
                Get
                    Try 
                        ' CType to String on DBNull throws, which sends control to the Catch.
                        Return CType(Me(Me.tableOrder.eBaySellingManagerSalesRecordNumberColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' The long column name pushes the literal over two joined lines, and the
                        ' message keeps the same wording as the others.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'eBaySellingManagerSalesRecordNumber' in table 'Order' is D"& _ 
                                "BNull.", e)
                    End Try
                End Get
                Set
                    ' The text is stored as given; MaxLength on the column, if set, still applies.
                    Me(Me.tableOrder.eBaySellingManagerSalesRecordNumberColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' IsGiftOrder is a Boolean flag read from the row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property IsGiftOrder() As Boolean
                Get
                    Try 
                        ' The flag is returned only when the cell is non-null.
                        Return CType(Me(Me.tableOrder.IsGiftOrderColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'IsGiftOrder' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The flag is written through DataRow and raises its column-change events.
                    Me(Me.tableOrder.IsGiftOrderColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' ShippingPhoneNumber is returned as raw text, with no formatting or normalisation
            ''' done here.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ShippingPhoneNumber() As String
                Get
                    Try 
                        ' An empty string returns as an empty string; DBNull throws.
                        Return CType(Me(Me.tableOrder.ShippingPhoneNumberColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingPhoneNumber' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The string is stored unchanged, and a MaxLength on the column can reject
                    ' longer input.
                    Me(Me.tableOrder.ShippingPhoneNumberColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' ShippingZipCode is kept as a String, so codes with leading zeros or letters keep
            ''' their exact form.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ShippingZipCode() As String
                Get
                    Try 
                        ' The stored text comes back unchanged; only DBNull causes the exception.
                        Return CType(Me(Me.tableOrder.ShippingZipCodeColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingZipCode' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' No format check happens here; the value is written as given.
                    Me(Me.tableOrder.ShippingZipCodeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' ImportSourceUniqueID is a String read from the row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ImportSourceUniqueID() As String
                Get
                    Try 
                        ' A DBNull cell throws; any stored text, including an empty string, is
                        ' returned.
                        Return CType(Me(Me.tableOrder.ImportSourceUniqueIDColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ImportSourceUniqueID' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Uniqueness is not checked by this setter; a UniqueConstraint on the table,
                    ' if one exists, would reject duplicates on assignment.
                    Me(Me.tableOrder.ImportSourceUniqueIDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' OrderSiteCode is an Integer code that is returned as stored.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property OrderSiteCode() As Integer
                Get
                    Try 
                        ' A stored 0 returns 0 and is distinct from DBNull, which throws.
                        Return CType(Me(Me.tableOrder.OrderSiteCodeColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'OrderSiteCode' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The code is stored as given, with no range check here.
                    Me(Me.tableOrder.OrderSiteCodeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' OrderCurrencyCode is an Integer code, not a currency symbol or an ISO string.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property OrderCurrencyCode() As Integer
                Get
                    Try 
                        ' The cast yields the stored number; an empty cell throws through the
                        ' Catch.
                        Return CType(Me(Me.tableOrder.OrderCurrencyCodeColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'OrderCurrencyCode' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Writing the code does not change any amount columns; those are not converted
                    ' when it changes.
                    Me(Me.tableOrder.OrderCurrencyCodeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' FBAShippingStatus is an Integer status passed through without interpretation.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property FBAShippingStatus() As Integer
                Get
                    Try 
                        ' DBNull is the only cell content that sends this getter to the error
                        ' path.
                        Return CType(Me(Me.tableOrder.FBAShippingStatusColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'FBAShippingStatus' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The status number is written as given.
                    Me(Me.tableOrder.FBAShippingStatusColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' ShippingSource is an Integer code returned as stored.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ShippingSource() As Integer
                Get
                    Try 
                        ' A stored 1 returns 1; an empty cell throws.
                        Return CType(Me(Me.tableOrder.ShippingSourceColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingSource' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The code is boxed and written through DataRow.
                    Me(Me.tableOrder.ShippingSourceColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' AddressVerified is a Boolean flag read from the row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property AddressVerified() As Boolean
                Get
                    Try 
                        ' An unset cell throws instead of reading as False, so a caller cannot
                        ' tell "not verified" from "never recorded" without testing for DBNull
                        ' first.
                        Return CType(Me(Me.tableOrder.AddressVerifiedColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'AddressVerified' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The flag is written only to its own column; the shipping address columns are
                    ' left untouched.
                    Me(Me.tableOrder.AddressVerifiedColumn) = value
                End Set
            End Property
            
        End Class
        
    End Class
    
End Namespace
