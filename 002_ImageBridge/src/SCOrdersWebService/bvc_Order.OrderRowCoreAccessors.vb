' Gives typed, per-column access to order rows stored in the bvc_Order DataSet, reading and
' writing every value through the DataRow indexer with column objects from the row's own table
' instead of names. The nested bvc_OrderRow supplies paired null helpers: each IsXNull asks
' DataRow.IsNull about one column, and each SetXNull writes Convert.DBNull into that same column.
' OrderRow caches its owning OrderDataTable when it is built, and each property then dereferences
' that cached table, so construction must finish before any property is touched. Most OrderRow
' getters turn the InvalidCastException caused by a DBNull cell into a StrongTypingException that
' names the column. The getters for ID, UserID, UserName, HandlingFee and ShippingStatus have no
' such wrapper.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SCOrdersWebService
    

    Partial Public Class bvc_Order
        Inherits Global.System.Data.DataSet
        
        Partial Public Class bvc_OrderRow
            Inherits Global.System.Data.DataRow
            
            ''' <summary>
            ''' Each helper pair in this class reads or clears one column through the row's
            ''' tablebvc_Order reference. Passing the DataColumn object to IsNull means no column
            ''' lookup by string is needed. The answer is True only when the cell holds DBNull.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsShipViaEndiciaNull() As Boolean
                ' If tablebvc_Order were Nothing, this member access would throw
                ' NullReferenceException before IsNull ran. The helpers therefore depend on that
                ' reference being set for the row.
                Return Me.IsNull(Me.tablebvc_Order.ShipViaEndiciaColumn)
            End Function
            
            ''' <summary>
            ''' Convert.DBNull is the same value as DBNull.Value, so IsShipViaEndiciaNull returns
            ''' True right after this call. The write goes through the ordinary indexer, so the row
            ''' records it as a normal edit. A column that disallows nulls can refuse it.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShipViaEndiciaNull()
                Me(Me.tablebvc_Order.ShipViaEndiciaColumn) = Global.System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' A row that was added without setting this column, and whose column has no
            ''' DefaultValue, holds DBNull. For such a row this returns True.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsShippingWeightNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.ShippingWeightColumn)
            End Function
            
            ''' <summary>
            ''' Use this to clear the weight rather than storing 0. After assigning 0,
            ''' IsShippingWeightNull returns False because zero is a real value. After this call it
            ''' returns True.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShippingWeightNull()
                Me(Me.tablebvc_Order.ShippingWeightColumn) = Global.System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Separates "no insurance total recorded" from a recorded total of 0. A cell holding 0
            ''' gives False here, and only DBNull gives True.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsInsuranceTotalNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.InsuranceTotalColumn)
            End Function
            
            ''' <summary>
            ''' After this call the cell is DBNull. Any later cast of the cell to a numeric type
            ''' fails until a value is written back.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetInsuranceTotalNull()
                Me(Me.tablebvc_Order.InsuranceTotalColumn) = Global.System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Only DBNull counts as null here. Any stored identifier, whatever its value, makes
            ''' this return False.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsInsuranceIDNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.InsuranceIDColumn)
            End Function
            
            ''' <summary>
            ''' Clears the insurance identifier to DBNull. This is independent of InsuranceTotal:
            ''' clearing one column leaves the other untouched.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetInsuranceIDNull()
                Me(Me.tablebvc_Order.InsuranceIDColumn) = Global.System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' A count of 0 and a missing count differ. With 0 stored this returns False, and only
            ''' a DBNull cell returns True.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsFeedBackRemindersCountNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.FeedBackRemindersCountColumn)
            End Function
            
            ''' <summary>
            ''' Resets the count to DBNull, not to 0. Code that adds one to the stored count must
            ''' test IsFeedBackRemindersCountNull first, because a DBNull cell cannot be cast to a
            ''' number.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetFeedBackRemindersCountNull()
                Me(Me.tablebvc_Order.FeedBackRemindersCountColumn) = Global.System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns True when no send time is stored. No particular date, such as
            ''' DateTime.MinValue, is treated as "unset" here; only DBNull is.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsFeedBackRemindersLastSentOnNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.FeedBackRemindersLastSentOnColumn)
            End Function
            
            ''' <summary>
            ''' Writes DBNull rather than a sentinel date. IsFeedBackRemindersLastSentOnNull is
            ''' therefore the only test for "never sent" that this row offers.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetFeedBackRemindersLastSentOnNull()
                Me(Me.tablebvc_Order.FeedBackRemindersLastSentOnColumn) = Global.System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Checks the payment-reminder time separately from the feedback-reminder time. The two
            ''' columns have their own helper pairs and do not affect each other.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsPaymentRemindersLastSentOnNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.PaymentRemindersLastSentOnColumn)
            End Function
            
            ''' <summary>
            ''' Clears only PaymentRemindersLastSentOn. PaymentRemindersCount keeps its value, so a
            ''' count can remain while the time is null.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetPaymentRemindersLastSentOnNull()
                Me(Me.tablebvc_Order.PaymentRemindersLastSentOnColumn) = Global.System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' As with the feedback count, a stored 0 gives False and only DBNull gives True.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsPaymentRemindersCountNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.PaymentRemindersCountColumn)
            End Function
            
            ''' <summary>
            ''' Sets the payment-reminder count to DBNull. Together with
            ''' SetPaymentRemindersLastSentOnNull, this returns both payment-reminder columns to the
            ''' null state.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetPaymentRemindersCountNull()
                Me(Me.tablebvc_Order.PaymentRemindersCountColumn) = Global.System.Convert.DBNull
            End Sub
        End Class
        
        '''<summary>
        '''Represents strongly named DataRow class.
        '''</summary>
        Partial Public Class OrderRow
            Inherits Global.System.Data.DataRow
            
            ''' <summary>
            ''' Friend access limits who can build a row to code in this assembly. MyBase.New must
            ''' come first because it binds the row to the builder's table. Only after that does
            ''' Me.Table return the table that the next line casts.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                ' Caching the table as OrderDataTable lets every property reach its column objects
                ' without casting Table on each access. If the row's table were not an
                ' OrderDataTable, CType would throw InvalidCastException here, and no OrderRow
                ' would be created.
                Me.tableOrder = CType(Me.Table,OrderDataTable)
            End Sub
            
            ''' <summary>
            ''' ID reads its cell with a bare cast and no Try block.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ID() As Integer
                Get
                    ' A DBNull ID surfaces as the InvalidCastException from CType, not as a
                    ' StrongTypingException. The same holds for UserID, UserName, HandlingFee and
                    ' ShippingStatus.
                    Return CType(Me(Me.tableOrder.IDColumn),Integer)
                End Get
                Set
                    Me(Me.tableOrder.IDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String getters still need the Try block, because VB cannot convert DBNull to String
            ''' and CType raises InvalidCastException.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property CompletedOrderID() As String
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.CompletedOrderIDColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' The original InvalidCastException is kept as the inner exception, so the
                        ' failing conversion stays visible to anyone catching
                        ' StrongTypingException.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'CompletedOrderID' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The setter stores the value in the cell through the indexer. Conversion to
                    ' the column's DataType and any checks on the column happen inside DataRow,
                    ' not here.
                    Me(Me.tableOrder.CompletedOrderIDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Like ID, this has no Try wrapper. A DBNull cell therefore makes the getter throw
            ''' InvalidCastException directly.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property UserID() As Integer
                Get
                    Return CType(Me(Me.tableOrder.UserIDColumn),Integer)
                End Get
                Set
                    Me(Me.tableOrder.UserIDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' A DBNull UserName throws InvalidCastException from CType, because this getter has no
            ''' catch. A caller cannot tell it apart from any other failed conversion by exception
            ''' type.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property UserName() As String
                Get
                    Return CType(Me(Me.tableOrder.UserNameColumn),String)
                End Get
                Set
                    Me(Me.tableOrder.UserNameColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The stored boxed value is converted to Double by CType. For example, a cell holding
            ''' 12.5 returns 12.5, and a DBNull cell raises StrongTypingException naming SubTotal.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property SubTotal() As Double
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.SubTotalColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'SubTotal' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Assigning 12.5 stores a boxed Double 12.5 in the SubTotal cell. No other
                    ' column, such as GrandTotal, is touched by this setter.
                    Me(Me.tableOrder.SubTotalColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Reads TaxTotal by itself. Nothing here derives it from SubTotal or any other column.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property TaxTotal() As Double
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.TaxTotalColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'TaxTotal' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.TaxTotalColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Same DBNull rule as the other totals: a missing shipping total throws on read
            ''' instead of returning 0.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ShippingTotal() As Double
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.ShippingTotalColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingTotal' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.ShippingTotalColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Returns the stored discount total unchanged. Any sign convention, such as whether
            ''' discounts are stored as positive or negative numbers, is whatever the cell holds.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property OrderDiscountsTotal() As Double
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.OrderDiscountsTotalColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'OrderDiscountsTotal' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.OrderDiscountsTotalColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Kept apart from OrderDiscountsTotal. Each is read from and written to its own
            ''' column.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ShippingDiscountsTotal() As Double
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.ShippingDiscountsTotalColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingDiscountsTotal' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.ShippingDiscountsTotalColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' GrandTotal is read from its own cell and is not computed from the other totals.
            ''' Changing SubTotal or TaxTotal through these properties leaves GrandTotal as it was.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property GrandTotal() As Double
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.GrandTotalColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'GrandTotal' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.GrandTotalColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Returns the stored Date exactly as held, with no time-zone or kind conversion in
            ''' this getter. A DBNull cell throws StrongTypingException.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property TimeOfOrder() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.TimeOfOrderColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'TimeOfOrder' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.TimeOfOrderColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The integer is returned as stored. For example, a cell holding 3 returns 3, while a
            ''' DBNull cell raises StrongTypingException rather than returning 0.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property StatusCode() As Integer
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.StatusCodeColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'StatusCode' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.StatusCodeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Same integer pattern as StatusCode, kept in a separate column, so each status is set
            ''' independently.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property PaymentStatus() As Integer
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.PaymentStatusColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentStatus' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.PaymentStatusColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' A row with no affiliate holds DBNull here, and reading it throws. Callers on this
            ''' row type have no IsNull helper for it in this class, so they catch the exception or
            ''' use DataRow.IsNull with the column.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property AffiliateID() As Integer
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.AffiliateIDColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'AffiliateID' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.AffiliateIDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' HandlingFee has no Try wrapper. A DBNull fee therefore throws InvalidCastException
            ''' from CType instead of StrongTypingException.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property HandlingFee() As Double
                Get
                    Return CType(Me(Me.tableOrder.HandlingFeeColumn),Double)
                End Get
                Set
                    Me(Me.tableOrder.HandlingFeeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' DownloadKey is read and written as plain text with no transformation. A DBNull cell
            ''' is reported through StrongTypingException.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property DownloadKey() As String
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.DownloadKeyColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'DownloadKey' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.DownloadKeyColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The getter only reads the stored LastUpdated value. Setting other properties on this
            ''' row does not refresh it in this code.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property LastUpdated() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.LastUpdatedColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'LastUpdated' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.LastUpdatedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Salt is stored and returned exactly as given. Nothing in this class produces or uses
            ''' the value.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property Salt() As String
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.SaltColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Salt' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.SaltColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' A DBNull GiftWrapCharge throws on read. Code summing charges must check for DBNull
            ''' first rather than rely on a 0 default.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property GiftWrapCharge() As Double
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.GiftWrapChargeColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'GiftWrapCharge' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.GiftWrapChargeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Instructions follow the same string rule as CompletedOrderID: a DBNull cell throws
            ''' StrongTypingException, and any stored text returns unchanged.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property Instructions() As String
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.InstructionsColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Instructions' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.InstructionsColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The billing address is a single String cell. This property performs no parsing or
            ''' splitting.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property BillingAddress() As String
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.BillingAddressColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'BillingAddress' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.BillingAddressColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' ShippingStatus, like ID, uses a bare cast. A DBNull status raises
            ''' InvalidCastException directly.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ShippingStatus() As Integer
                Get
                    Return CType(Me(Me.tableOrder.ShippingStatusColumn),Integer)
                End Get
                Set
                    Me(Me.tableOrder.ShippingStatusColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' An Integer read that wraps DBNull failures in StrongTypingException naming
            ''' OrderSource.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property OrderSource() As Integer
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.OrderSourceColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'OrderSource' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.OrderSourceColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Stored as String even though it holds an order identifier. No numeric conversion is
            ''' attempted.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property OrderSourceOrderID() As String
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.OrderSourceOrderIDColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'OrderSourceOrderID' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.OrderSourceOrderIDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Returns the selected method text as stored. No check against ShippingServiceCost or
            ''' any other column is made.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ShippingMethodSelected() As String
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.ShippingMethodSelectedColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingMethodSelected' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.ShippingMethodSelectedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Read and written independently of ShippingTotal. Setting one does not update the
            ''' other.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ShippingServiceCost() As Double
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.ShippingServiceCostColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingServiceCost' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.ShippingServiceCostColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Same string handling as BillingAddress: the whole address is one cell, and a DBNull
            ''' cell throws.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ShippingAddress() As String
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.ShippingAddressColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingAddress' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.ShippingAddressColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' DBNull is not read as False. A row whose bExported cell is DBNull makes this getter
            ''' throw StrongTypingException, so "not exported" must be stored explicitly as False.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property bExported() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.bExportedColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'bExported' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.bExportedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' A separate flag from bExported, with its own cell, so one flag can be True while the
            ''' other is False or DBNull.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property ExportedToRMS() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.ExportedToRMSColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'ExportedToRMS' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.ExportedToRMSColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' A DBNull PaymentDate throws rather than returning a default Date. A caller reading
            ''' it for an unpaid order must expect StrongTypingException.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property PaymentDate() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.PaymentDateColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentDate' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.PaymentDateColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Same Boolean rule as bExported: only a stored True or False reads cleanly.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property bRushOrder() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.bRushOrderColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'bRushOrder' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.bRushOrderColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' A Boolean property read from its own column, not a null check. Its DBNull case
            ''' throws like the other flags.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property IseBayUpdatedForShipping() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.IseBayUpdatedForShippingColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'IseBayUpdatedForShipping' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.IseBayUpdatedForShippingColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Despite the Is prefix, this is a typed Boolean property rather than one of the
            ''' IsXNull helpers. Reading a DBNull cell throws StrongTypingException instead of
            ''' returning False.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Property IsShippingDelivered() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableOrder.IsShippingDeliveredColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'IsShippingDelivered' in table 'Order' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableOrder.IsShippingDeliveredColumn) = value
                End Set
            End Property
            
        End Class
        
    End Class
    
End Namespace
