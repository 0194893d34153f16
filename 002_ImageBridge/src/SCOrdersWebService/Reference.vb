' Extends a typed order DataSet with null checks and null setters for individual columns of its
' order rows. It also supplies the event-argument classes and delegates that report row changes,
' and the completion-argument classes for asynchronous warehouse transfer and shipping calls to
' the orders web service. Each null helper on OrderRow reads or writes one column of the row's
' order table through DataRow.IsNull and DBNull. The row-change classes carry a row and the
' DataRowAction applied to it. Each completion class keeps the raw result array from a finished
' call and exposes element 0 as a typed Result, first rethrowing any stored error or cancellation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SCOrdersWebService
    
    Partial Public Class bvc_Order
        Inherits DataSet
        
        Partial Public Class OrderRow
            Inherits DataRow
            
            ''' <summary>
            ''' Returns True only when IsConfirmed holds DBNull, which is distinct from False. For
            ''' example, a new row with nothing assigned gives True; after IsConfirmed is set to
            ''' False it gives False. Test this first wherever an unset confirmation must not be
            ''' mistaken for an explicit no.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsIsConfirmedNull() As Boolean
                Return Me.IsNull(Me.tableOrder.IsConfirmedColumn)
            End Function
            
            ''' <summary>
            ''' Convert.DBNull is DBNull.Value, the value DataRow.IsNull tests for, so
            ''' IsIsConfirmedNull returns True after this call until a real value is assigned. The
            ''' write is an ordinary column edit, so it is tracked in the row's state and undone by
            ''' RejectChanges like any other change.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetIsConfirmedNull()
                Me(Me.tableOrder.IsConfirmedColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Checks ConfirmedBy on its own. A row can report this column as null while
            ''' IsConfirmed holds True, so code that needs a consistent confirmation record must
            ''' test each confirmation column separately.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsConfirmedByNull() As Boolean
                Return Me.IsNull(Me.tableOrder.ConfirmedByColumn)
            End Function
            
            ''' <summary>
            ''' Clears only ConfirmedBy; IsConfirmed and ConfirmedOn keep their values, so resetting
            ''' a confirmation fully takes all three setters.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetConfirmedByNull()
                Me(Me.tableOrder.ConfirmedByColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' A null ConfirmedOn means no date is stored at all, not a default date, so it must be
            ''' tested before the value is read as a date.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsConfirmedOnNull() As Boolean
                Return Me.IsNull(Me.tableOrder.ConfirmedOnColumn)
            End Function
            
            ''' <summary>
            ''' Clears the confirmation date alone, leaving the confirmation flag and the confirmer
            ''' untouched.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetConfirmedOnNull()
                Me(Me.tableOrder.ConfirmedOnColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' DBNull cannot be cast to Boolean, so callers that want to treat a missing
            ''' AllowCombineShipping flag as a default must test this first and pick the default
            ''' themselves.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsAllowCombineShippingNull() As Boolean
                Return Me.IsNull(Me.tableOrder.AllowCombineShippingColumn)
            End Function
            
            ''' <summary>
            ''' After this call IsAllowCombineShippingNull returns True, which lets "not decided" be
            ''' told apart from an explicit False.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetAllowCombineShippingNull()
                Me(Me.tableOrder.AllowCombineShippingColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns True when no drop-ship status is stored; a stored status, even an empty one,
            ''' gives False.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsDropShipStatusNull() As Boolean
                Return Me.IsNull(Me.tableOrder.DropShipStatusColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetDropShipStatusNull()
                Me(Me.tableOrder.DropShipStatusColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' A null SalesRepId is reported here rather than as a zero or empty value, because
            ''' DBNull and any real identifier are different values in the row.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsSalesRepIdNull() As Boolean
                Return Me.IsNull(Me.tableOrder.SalesRepIdColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetSalesRepIdNull()
                Me(Me.tableOrder.SalesRepIdColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' ReadyToShip and ReadyToProcess are separate columns with separate null states;
            ''' neither helper looks at the other.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsReadyToShipNull() As Boolean
                Return Me.IsNull(Me.tableOrder.ReadyToShipColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetReadyToShipNull()
                Me(Me.tableOrder.ReadyToShipColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' The same independent null test as ReadyToShip, applied to ReadyToProcess.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsReadyToProcessNull() As Boolean
                Return Me.IsNull(Me.tableOrder.ReadyToProcessColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetReadyToProcessNull()
                Me(Me.tableOrder.ReadyToProcessColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' A null ReferralURL and an empty string are different states. Only DBNull makes this
            ''' return True.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsReferralURLNull() As Boolean
                Return Me.IsNull(Me.tableOrder.ReferralURLColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetReferralURLNull()
                Me(Me.tableOrder.ReferralURLColumn) = System.Convert.DBNull
            End Sub
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsHowHeardNull() As Boolean
                Return Me.IsNull(Me.tableOrder.HowHeardColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetHowHeardNull()
                Me(Me.tableOrder.HowHeardColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Checks ParentOrderID for DBNull rather than comparing it to zero, so a stored zero
            ''' still counts as a value and gives False.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsParentOrderIDNull() As Boolean
                Return Me.IsNull(Me.tableOrder.ParentOrderIDColumn)
            End Function
            
            ''' <summary>
            ''' Clearing ParentOrderID touches this row only; no related row is looked up or
            ''' changed.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetParentOrderIDNull()
                Me(Me.tableOrder.ParentOrderIDColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns True when eBaySellingManagerSalesRecordNumber holds DBNull, under the same
            ''' single-column rule as the other helpers.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IseBaySellingManagerSalesRecordNumberNull() As Boolean
                Return Me.IsNull(Me.tableOrder.eBaySellingManagerSalesRecordNumberColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SeteBaySellingManagerSalesRecordNumberNull()
                Me(Me.tableOrder.eBaySellingManagerSalesRecordNumberColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns True when no gift setting is stored at all, which is a third state beside
            ''' True and False.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsIsGiftOrderNull() As Boolean
                Return Me.IsNull(Me.tableOrder.IsGiftOrderColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetIsGiftOrderNull()
                Me(Me.tableOrder.IsGiftOrderColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' ShippingPhoneNumber and ShippingZipCode below are checked independently, so a partly
            ''' filled shipping address can report one null and not the other.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsShippingPhoneNumberNull() As Boolean
                Return Me.IsNull(Me.tableOrder.ShippingPhoneNumberColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShippingPhoneNumberNull()
                Me(Me.tableOrder.ShippingPhoneNumberColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Only DBNull counts as null here; a blank zip code string gives False.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsShippingZipCodeNull() As Boolean
                Return Me.IsNull(Me.tableOrder.ShippingZipCodeColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShippingZipCodeNull()
                Me(Me.tableOrder.ShippingZipCodeColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns True when no import source identifier is stored. Rows with a null here
            ''' cannot be matched on that column.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsImportSourceUniqueIDNull() As Boolean
                Return Me.IsNull(Me.tableOrder.ImportSourceUniqueIDColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetImportSourceUniqueIDNull()
                Me(Me.tableOrder.ImportSourceUniqueIDColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' OrderSiteCode and OrderCurrencyCode below each have their own null state, and
            ''' neither helper supplies a fallback value.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsOrderSiteCodeNull() As Boolean
                Return Me.IsNull(Me.tableOrder.OrderSiteCodeColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetOrderSiteCodeNull()
                Me(Me.tableOrder.OrderSiteCodeColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' A null currency code is reported as such, not replaced with a default currency, so
            ''' callers decide how to treat it.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsOrderCurrencyCodeNull() As Boolean
                Return Me.IsNull(Me.tableOrder.OrderCurrencyCodeColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetOrderCurrencyCodeNull()
                Me(Me.tableOrder.OrderCurrencyCodeColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns True when FBAShippingStatus holds DBNull, using the same single-column test
            ''' as the rest.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsFBAShippingStatusNull() As Boolean
                Return Me.IsNull(Me.tableOrder.FBAShippingStatusColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetFBAShippingStatusNull()
                Me(Me.tableOrder.FBAShippingStatusColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Tests ShippingSource alone, with no regard to the other shipping columns.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsShippingSourceNull() As Boolean
                Return Me.IsNull(Me.tableOrder.ShippingSourceColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShippingSourceNull()
                Me(Me.tableOrder.ShippingSourceColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' AddressVerified, AddressVerificationError and AddressVerificationFailureCount are
            ''' three independent columns. Testing or clearing one says nothing about the other two.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsAddressVerifiedNull() As Boolean
                Return Me.IsNull(Me.tableOrder.AddressVerifiedColumn)
            End Function
            
            ''' <summary>
            ''' Clears only the verified flag. A stored error text and failure count stay in place
            ''' unless their own setters are also called.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetAddressVerifiedNull()
                Me(Me.tableOrder.AddressVerifiedColumn) = System.Convert.DBNull
            End Sub
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsAddressVerificationErrorNull() As Boolean
                Return Me.IsNull(Me.tableOrder.AddressVerificationErrorColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetAddressVerificationErrorNull()
                Me(Me.tableOrder.AddressVerificationErrorColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' A null failure count is not zero. For example, a row with DBNull here gives True,
            ''' while a row holding 0 gives False, so code that increments the count must handle the
            ''' null case first.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsAddressVerificationFailureCountNull() As Boolean
                Return Me.IsNull(Me.tableOrder.AddressVerificationFailureCountColumn)
            End Function
            
            ''' <summary>
            ''' Writes DBNull rather than 0, which leaves the count unknown rather than reset;
            ''' assign 0 instead when a counted reset is wanted.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetAddressVerificationFailureCountNull()
                Me(Me.tableOrder.AddressVerificationFailureCountColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns True when no requested shipping method is stored; the row then carries no
            ''' request to compare against the method actually used.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsShippingMethodRequestedNull() As Boolean
                Return Me.IsNull(Me.tableOrder.ShippingMethodRequestedColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShippingMethodRequestedNull()
                Me(Me.tableOrder.ShippingMethodRequestedColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Checks UniqueOrderSourceOrderID for DBNull only; any stored value, including an
            ''' empty string, gives False.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsUniqueOrderSourceOrderIDNull() As Boolean
                Return Me.IsNull(Me.tableOrder.UniqueOrderSourceOrderIDColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetUniqueOrderSourceOrderIDNull()
                Me(Me.tableOrder.UniqueOrderSourceOrderIDColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns True when ShippedBy holds DBNull. It is the last column helper and follows
            ''' the same pattern as the rest.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsShippedByNull() As Boolean
                Return Me.IsNull(Me.tableOrder.ShippedByColumn)
            End Function
            
            ''' <summary>
            ''' Clears ShippedBy alone; any other shipping columns keep their values.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShippedByNull()
                Me(Me.tableOrder.ShippedByColumn) = System.Convert.DBNull
            End Sub
        End Class
        
        '''<summary>
        '''Row event argument class
        '''</summary>
        <CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Class bvc_OrderRowChangeEvent
            Inherits EventArgs
            
            ''' <summary>
            ''' Holds the row the change applies to. It is set once in the constructor and has no
            ''' setter, so every handler sees the same row.
            ''' </summary>
            Private eventRow As bvc_OrderRow
            
            ''' <summary>
            ''' Holds the operation applied to the row, such as Add, Change or Delete, as reported
            ''' by the DataRowAction value.
            ''' </summary>
            Private eventAction As DataRowAction
            
            ''' <summary>
            ''' Stores both arguments exactly as given with no null check, so a Nothing row is
            ''' passed on to handlers unchanged.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub New(ByVal row As bvc_OrderRow, ByVal action As DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
            
            ''' <summary>
            ''' Read-only access to the changed row. When Action is Delete, the row's current values
            ''' can no longer be read, only its original version.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property Row() As bvc_OrderRow
                Get
                    Return Me.eventRow
                End Get
            End Property
            
            ''' <summary>
            ''' Lets a handler branch on the kind of change without comparing row states itself.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property Action() As DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class
        
        '''<summary>
        '''Row event argument class
        '''</summary>
        <CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Class OrderRowChangeEvent
            Inherits EventArgs
            
            ''' <summary>
            ''' The changed order row, fixed at construction and exposed only through Row.
            ''' </summary>
            Private eventRow As OrderRow
            
            ''' <summary>
            ''' The DataRowAction that triggered the event, fixed at construction.
            ''' </summary>
            Private eventAction As DataRowAction
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub New(ByVal row As OrderRow, ByVal action As DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property Row() As OrderRow
                Get
                    Return Me.eventRow
                End Get
            End Property
            
            <DebuggerNonUserCodeAttribute(),  _
             CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property Action() As DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class
        
        ''' <summary>
        ''' Handler signature for OrderRow change events, following the usual sender plus EventArgs
        ''' pattern.
        ''' </summary>
        <CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Delegate Sub OrderRowChangeEventHandler(ByVal sender As Object, ByVal e As OrderRowChangeEvent)
        
        ''' <summary>
        ''' Handler signature for bvc_OrderRow change events; it differs from the one above only in
        ''' its argument type.
        ''' </summary>
        <CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Delegate Sub bvc_OrderRowChangeEventHandler(ByVal sender As Object, ByVal e As bvc_OrderRowChangeEvent)
        
    End Class
    
    ''' <summary>
    ''' Arguments passed to the completion handler when the asynchronous call finishes. The
    ''' constructor is Friend, so only code in this assembly creates instances, and consumers get
    ''' them through the completed event. The attributes make the debugger step through these
    ''' members and stop designers from treating the class as a visual component.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     DebuggerStepThroughAttribute(),  _
     ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WarehouseInventoryTransferRequest_ReceiveProduct_NewCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the call, in response order. Only element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes error, cancellation flag and caller state to the base class and keeps the result
        ''' array by reference, with no check that it is non-empty.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed access to the call's Boolean reply.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, and an
                ' InvalidOperationException when it was cancelled. Either way the array is never
                ' read, so handlers should check Error and Cancelled before touching Result.
                Me.RaiseExceptionIfNecessary
                ' For example, results {True} gives True. Under VB conversion rules an element of
                ' Nothing gives False, so a missing reply looks the same as a False one. An empty
                ' array throws IndexOutOfRangeException.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for an asynchronous call whose reply is a
    ''' WarehouseInventoryTransferRequest_SetShipped_Response object rather than a Boolean.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     DebuggerStepThroughAttribute(),  _
     ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WarehouseInventoryTransferRequest_ShipProductsCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the raw result array beside the base error, cancellation and state values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WarehouseInventoryTransferRequest_SetShipped_Response
            Get
                ' Rethrows a stored failure or cancellation before the result is read, so Result
                ' never returns data from a failed call.
                Me.RaiseExceptionIfNecessary
                ' For this reference type, an element of Nothing yields Nothing, which callers
                ' must handle. An element of any other type throws InvalidCastException.
                Return CType(Me.results(0),WarehouseInventoryTransferRequest_SetShipped_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, but the reply type is WarehouseInventoryTransferRequest_SetShipped_Response2.
    ''' It is a separate type from the one above, so the two results are not interchangeable.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     DebuggerStepThroughAttribute(),  _
     ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WarehouseInventoryTransferRequest_ShipProducts2CompletedEventArgs
        Inherits AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the results array as given; element 0 must hold the Response2 reply.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WarehouseInventoryTransferRequest_SetShipped_Response2
            Get
                ' Throws for a failed or cancelled call before any cast is tried.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to WarehouseInventoryTransferRequest_SetShipped_Response2; a
                ' Nothing element returns Nothing.
                Return CType(Me.results(0),WarehouseInventoryTransferRequest_SetShipped_Response2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Returns the same WarehouseInventoryTransferRequest_SetShipped_Response type as the
    ''' ShipProducts completion class, so handlers for both calls can share their result code.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     DebuggerStepThroughAttribute(),  _
     ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WarehouseInventoryTransferRequest_ShipProducts_NewCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the reply array unchanged for Result to read later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As WarehouseInventoryTransferRequest_SetShipped_Response
            Get
                ' Error and cancellation take priority over the reply: a failed call throws here
                ' even if the array holds data.
                Me.RaiseExceptionIfNecessary
                ' Reads only element 0 and casts it to the shared response type.
                Return CType(Me.results(0),WarehouseInventoryTransferRequest_SetShipped_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for a transfer call with a Boolean reply. This class and each transfer
    ''' class below share one pattern, differing only in name.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     DebuggerStepThroughAttribute(),  _
     ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WarehouseTransfer_From_BinEnabled_To_NonBinEnabledCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw reply values; element 0 holds the Boolean outcome.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Forwards error, cancellation and caller state to AsyncCompletedEventArgs and keeps the
        ''' results for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws for a failed or cancelled call, so a False below always comes from a
                ' completed call.
                Me.RaiseExceptionIfNecessary
                ' An element of Nothing converts to False, the same as an explicit False reply.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean completion arguments for the lot-expiry form of the bin-enabled to non-bin-enabled
    ''' transfer.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     DebuggerStepThroughAttribute(),  _
     ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WarehouseTransfer_From_BinEnabled_To_NonBinEnabled_WithLotExpiryCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Rethrows a stored error or cancellation before the reply is read.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to Boolean; an empty results array throws
                ' IndexOutOfRangeException rather than returning False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean completion arguments for the non-bin-enabled to bin-enabled transfer call.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     DebuggerStepThroughAttribute(),  _
     ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WarehouseTransfer_From_NonBinEnabled_To_BinEnabledCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws instead of returning when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Takes only the first reply value; any further elements are ignored.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean completion arguments for the lot-expiry form of the non-bin-enabled to bin-enabled
    ''' transfer.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     DebuggerStepThroughAttribute(),  _
     ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WarehouseTransfer_From_NonBinEnabled_To_BinEnabled_WithLotExpiryCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Error and cancellation are checked before the cast, as in every completion class
                ' here.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean completion arguments for a transfer between two non-bin-enabled warehouses.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     DebuggerStepThroughAttribute(),  _
     ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WarehouseTransfer_From_NonBinEnabled_To_NonBinEnabledCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws a TargetInvocationException wrapping Error, or an
                ' InvalidOperationException if the call was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean completion arguments for the RemoveLotExpiry form of the non-bin-enabled to
    ''' non-bin-enabled transfer.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     DebuggerStepThroughAttribute(),  _
     ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WarehouseTransfer_From_NonBinEnabled_To_NonBinEnabled_RemoveLotExpiryCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Rethrows any stored failure before Result reads the array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Boolean completion arguments for the AddInterimWHLotExpiry form of the non-bin-enabled to
    ''' non-bin-enabled transfer. It is the last class in this pattern.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     DebuggerStepThroughAttribute(),  _
     ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WarehouseTransfer_From_NonBinEnabled_To_NonBinEnabled_AddInterimWHLotExpiryCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Check Error and Cancelled in the handler first, because reading Result here on a
                ' failed call throws.
                Me.RaiseExceptionIfNecessary
                ' Element 0 becomes the Boolean result; Nothing becomes False, and an empty array
                ' throws.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
End Namespace
