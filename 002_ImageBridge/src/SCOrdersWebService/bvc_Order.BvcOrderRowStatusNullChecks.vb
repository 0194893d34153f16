' Gives each order row a pair of helpers for many of its columns: an Is…Null function that reports
' whether the column now holds DBNull, and a Set…Null routine that stores DBNull into it. Every
' helper resolves its column through the row's tablebvc_Order field, so the row must belong to a
' bvc_Order table. All reads go through DataRow.IsNull, and all writes go through the DataRow
' indexer, so ADO.NET's usual edit, change-tracking, constraint and event rules apply to every
' call. The usual order is to test the Is…Null function before converting a stored value, and to
' call the matching Set…Null to clear that value.
Imports System.CodeDom.Compiler
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SCOrdersWebService
    
    Partial Public Class bvc_Order
        Inherits DataSet
        
        Partial Public Class bvc_OrderRow
            Inherits DataRow
            
            ''' <summary>
            ''' Clears the carrier column by writing DBNull through the row indexer. Like any
            ''' DataRow assignment, this raises the table's ColumnChanging and ColumnChanged events.
            ''' Outside an open BeginEdit, it also moves an Unchanged row to Modified.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShippingCarrierNull()
                ' System.Convert.DBNull is the same instance as DBNull.Value, so a later IsNull
                ' check on this column reports True. If the column disallows nulls, ADO.NET throws
                ' NoNullAllowedException here and the value is not changed.
                Me(Me.tablebvc_Order.ShippingCarrierColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns True only when CompanyID holds DBNull. A row whose CompanyID holds any
            ''' stored value, 0 included, returns False, so "zero" and "absent" stay
            ''' distinguishable.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsCompanyIDNull() As Boolean
                ' Passes the DataColumn object rather than a column name, so the check targets
                ' that exact column instance of the owning table and needs no name lookup.
                Return Me.IsNull(Me.tablebvc_Order.CompanyIDColumn)
            End Function
            
            ''' <summary>
            ''' After this call, IsCompanyIDNull returns True until some value is assigned again. On
            ''' a row whose earlier changes were accepted, RejectChanges restores the prior value,
            ''' because the original version keeps it until AcceptChanges runs.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetCompanyIDNull()
                Me(Me.tablebvc_Order.CompanyIDColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' A row made with NewRow starts each column at its DataColumn default, and that
            ''' default is DBNull unless the table sets another one. So this can return True before
            ''' any code has touched the column.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsSrcUpdatedForShippingNull() As Boolean
                ' DataRow.IsNull reads the default row version: the proposed values while
                ' BeginEdit is open, otherwise the current values. An uncommitted edit is
                ' therefore already visible to this check.
                Return Me.IsNull(Me.tablebvc_Order.SrcUpdatedForShippingColumn)
            End Function
            
            ''' <summary>
            ''' Inside BeginEdit, the DBNull written here is only a proposed value. CancelEdit
            ''' discards it, and EndEdit makes it current, running constraint checks at that point.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetSrcUpdatedForShippingNull()
                Me(Me.tablebvc_Order.SrcUpdatedForShippingColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Tests a different column from IsSrcUpdatedForShippingNull. Each Is…Null call looks
            ''' at exactly one column, so the two can disagree; for example, one can be DBNull while
            ''' the other holds a value.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsSrcUpdatedOnForShippingNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.SrcUpdatedOnForShippingColumn)
            End Function
            
            ''' <summary>
            ''' Clears only the SrcUpdatedOnForShipping column and leaves SrcUpdatedForShipping as
            ''' it was. A caller that wants both cleared must call both Set…Null routines.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetSrcUpdatedOnForShippingNull()
                ' For a row already added to the table, a column marked ReadOnly rejects this
                ' assignment with ReadOnlyException. The column definition therefore decides
                ' whether clearing is allowed.
                Me(Me.tablebvc_Order.SrcUpdatedOnForShippingColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' A True result means the column holds no value at all. How an absent value should be
            ''' treated is left to the caller.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsSrcMarkedAsPaidNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.SrcMarkedAsPaidColumn)
            End Function
            
            ''' <summary>
            ''' On a row that has been deleted but not yet accepted, the indexer throws
            ''' DeletedRowInaccessibleException. Check RowState before calling this on rows taken
            ''' from a changed set.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetSrcMarkedAsPaidNull()
                Me(Me.tablebvc_Order.SrcMarkedAsPaidColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns False for any stored value, whatever its content. Only the DBNull marker
            ''' makes it return True.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsOrderConfirmationSentToBuyerNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.OrderConfirmationSentToBuyerColumn)
            End Function
            
            ''' <summary>
            ''' Uses the same one-line indexer assignment as every other Set…Null helper. A change
            ''' to how nulls are written therefore has to be repeated across all of them.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetOrderConfirmationSentToBuyerNull()
                Me(Me.tablebvc_Order.OrderConfirmationSentToBuyerColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Callers typically test this before reading the typed value. This lets them branch on
            ''' absence without catching a conversion error.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsPaymentConfirmationSentToBuyerNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.PaymentConfirmationSentToBuyerColumn)
            End Function
            
            ''' <summary>
            ''' On a detached row (created but not yet added to a table), the assignment succeeds
            ''' and RowState stays Detached. Adding the row later then inserts it with this column
            ''' already holding DBNull.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetPaymentConfirmationSentToBuyerNull()
                Me(Me.tablebvc_Order.PaymentConfirmationSentToBuyerColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' The result reflects the moment of the call. Another write to the same row between
            ''' this check and a later read can change the answer, because DataRow writes are not
            ''' synchronized across threads.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsShippingConfirmationSentToBuyerNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.ShippingConfirmationSentToBuyerColumn)
            End Function
            
            ''' <summary>
            ''' Raises ColumnChanging before the value is stored. A handler that throws from that
            ''' event stops the assignment, and the exception propagates out of this routine.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShippingConfirmationSentToBuyerNull()
                Me(Me.tablebvc_Order.ShippingConfirmationSentToBuyerColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Distinguishes a count that was never recorded from a count of 0. A row holding 0
            ''' returns False here; only a row holding DBNull returns True.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsTotalPaymentRemindersSentNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.TotalPaymentRemindersSentColumn)
            End Function
            
            ''' <summary>
            ''' Turns a recorded count back into "not recorded" rather than resetting it to 0. Code
            ''' that sums this column must skip DBNull rows, because they carry no number.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetTotalPaymentRemindersSentNull()
                Me(Me.tablebvc_Order.TotalPaymentRemindersSentColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns True only for DBNull, so any stored value, whether it means yes or no,
            ''' returns False.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsTrackingNumberProvidedNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.TrackingNumberProvidedColumn)
            End Function
            
            ''' <summary>
            ''' Once this runs on an Unchanged row, the row appears in
            ''' GetChanges(DataRowState.Modified). The cleared column is then part of whatever
            ''' change set is later sent on.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetTrackingNumberProvidedNull()
                Me(Me.tablebvc_Order.TrackingNumberProvidedColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' An order total that was never captured reads as True here. A captured total of 0
            ''' reads as False.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsOrderSourceOrderTotalNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.OrderSourceOrderTotalColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetOrderSourceOrderTotalNull()
                ' Clearing the total does not touch the other money columns in the row. Fee
                ' columns such as PostingFeeTotal and PaypalFeeTotal keep their values unless
                ' their own Set…Null helpers are called.
                Me(Me.tablebvc_Order.OrderSourceOrderTotalColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' The table resolves the column object once, through the tablebvc_Order field. Each
            ''' call only passes that reference to IsNull.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsPackageSizeNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.PackageSizeColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetPackageSizeNull()
                Me(Me.tablebvc_Order.PackageSizeColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Checks only FeedBackID's own cell and reads no other table.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsFeedBackIDNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.FeedBackIDColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetFeedBackIDNull()
                ' When the DataSet is written as XML, a column holding DBNull produces no element
                ' for this row. A receiver of the serialized data therefore sees the field as
                ' absent rather than empty.
                Me(Me.tablebvc_Order.FeedBackIDColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Separates an unknown weight from a weight of zero ounces. For example, a row holding
            ''' 0 returns False, and only a row holding DBNull returns True.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsShippingWeightTotalOzNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.ShippingWeightTotalOzColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShippingWeightTotalOzNull()
                ' A weight cleared here must be assigned again before any code that reads it as a
                ' number. Until then, IsShippingWeightTotalOzNull keeps returning True.
                Me(Me.tablebvc_Order.ShippingWeightTotalOzColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns True when no value is stored. A False result says only that some value is
            ''' present, not which one.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsLockedForeBayNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.LockedForeBayColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetLockedForeBayNull()
                Me(Me.tablebvc_Order.LockedForeBayColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' This fee helper and the two after it test separate columns. A row can have
            ''' FinalValueTotal set while PostingFeeTotal or PaypalFeeTotal is DBNull, so each must
            ''' be checked on its own.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsFinalValueTotalNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.FinalValueTotalColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetFinalValueTotalNull()
                ' Writing DBNull here leaves any total already computed elsewhere from this value
                ' unchanged. Such totals have to be recalculated by their owning code.
                Me(Me.tablebvc_Order.FinalValueTotalColumn) = System.Convert.DBNull
            End Sub
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsPostingFeeTotalNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.PostingFeeTotalColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetPostingFeeTotalNull()
                Me(Me.tablebvc_Order.PostingFeeTotalColumn) = System.Convert.DBNull
            End Sub
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsPaypalFeeTotalNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.PaypalFeeTotalColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetPaypalFeeTotalNull()
                Me(Me.tablebvc_Order.PaypalFeeTotalColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Tests the LockForBundlItems column under its spelling as it stands in the table.
            ''' Renaming the column in the table would require renaming this helper, the matching
            ''' setter and the column property together.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsLockForBundlItemsNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.LockForBundlItemsColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetLockForBundlItemsNull()
                ' If a DataRelation constraint makes this column non-nullable, the assignment
                ' throws. The row then keeps its previous value.
                Me(Me.tablebvc_Order.LockForBundlItemsColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Only DBNull counts as null here. An ID of 0 is a stored value and returns False.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsShippingLocationIDNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.ShippingLocationIDColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShippingLocationIDNull()
                ' If ShippingLocationID takes part in a ForeignKeyConstraint, setting it to DBNull
                ' is allowed by ADO.NET. A child row with DBNull in its key is not checked against
                ' the parent table.
                Me(Me.tablebvc_Order.ShippingLocationIDColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns True when no value has been recorded for the adjustment. Code that acts only
            ''' once per order can use this together with the stored value.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsInventoryAdjustedNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.InventoryAdjustedColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetInventoryAdjustedNull()
                Me(Me.tablebvc_Order.InventoryAdjustedColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Reads the current value only. The original version that RejectChanges would restore
            ''' is not consulted.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsStationIDNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.StationIDColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetStationIDNull()
                Me(Me.tablebvc_Order.StationIDColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' The eBay status checks follow the same rule as the others: True means DBNull, and
            ''' any stored status returns False.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IseBayCheckoutStatusNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.eBayCheckoutStatusColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SeteBayCheckoutStatusNull()
                ' Clears the stored checkout status. IseBayCheckoutStatusNull then returns True
                ' until a new status is written.
                Me(Me.tablebvc_Order.eBayCheckoutStatusColumn) = System.Convert.DBNull
            End Sub
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IseBayPaymentStatusNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.eBayPaymentStatusColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SeteBayPaymentStatusNull()
                Me(Me.tablebvc_Order.eBayPaymentStatusColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Tests the MarkettingSourceID column exactly as spelled in the table.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsMarkettingSourceIDNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.MarkettingSourceIDColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetMarkettingSourceIDNull()
                Me(Me.tablebvc_Order.MarkettingSourceIDColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Tests the status column only. The matching CustomerServiceStatusDate column has its
            ''' own check and can differ.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsCustomerServiceStatusNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.CustomerServiceStatusColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetCustomerServiceStatusNull()
                ' Clears the status without touching CustomerServiceStatusDate. Call
                ' SetCustomerServiceStatusDateNull as well if both should read as absent.
                Me(Me.tablebvc_Order.CustomerServiceStatusColumn) = System.Convert.DBNull
            End Sub
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsStatusDetailsNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.StatusDetailsColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetStatusDetailsNull()
                Me(Me.tablebvc_Order.StatusDetailsColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' The preprinted and printed invoice dates are separate columns. One can hold a date
            ''' while the other is DBNull, so each needs its own check.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsInvoicePreprintedDateNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.InvoicePreprintedDateColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetInvoicePreprintedDateNull()
                ' After this runs, IsInvoicePreprintedDateNull returns True, while
                ' IsInvoicePrintedDateNull keeps whatever state it had.
                Me(Me.tablebvc_Order.InvoicePreprintedDateColumn) = System.Convert.DBNull
            End Sub
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsInvoicePrintedDateNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.InvoicePrintedDateColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetInvoicePrintedDateNull()
                Me(Me.tablebvc_Order.InvoicePrintedDateColumn) = System.Convert.DBNull
            End Sub
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsGoogleOrderNumberNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.GoogleOrderNumberColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetGoogleOrderNumberNull()
                Me(Me.tablebvc_Order.GoogleOrderNumberColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns True only for DBNull. Any stored code, whatever its content, returns False.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsSiteCodeNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.SiteCodeColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetSiteCodeNull()
                Me(Me.tablebvc_Order.SiteCodeColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' The doubled "IsIs" comes from prefixing "Is" to the column name IsInDispute. The
            ''' function reports whether that column is DBNull, not whether a dispute exists.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsIsInDisputeNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.IsInDisputeColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetIsInDisputeNull()
                ' Leaves DisputeStartedOn as it is, so a row can end up with a start date but no
                ' dispute value. Clear both columns if they should stay in step.
                Me(Me.tablebvc_Order.IsInDisputeColumn) = System.Convert.DBNull
            End Sub
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsDisputeStartedOnNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.DisputeStartedOnColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetDisputeStartedOnNull()
                Me(Me.tablebvc_Order.DisputeStartedOnColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' The two error-count columns are checked separately from the SrcMarkedAsPaid and
            ''' SrcUpdatedForShipping values they sit next to. A count of 0 returns False here.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsSrcMarkedAsPaidErrCountNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.SrcMarkedAsPaidErrCountColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetSrcMarkedAsPaidErrCountNull()
                ' Makes the count read as "not recorded" instead of restarting it at 0. Any code
                ' that increments it must handle DBNull before adding.
                Me(Me.tablebvc_Order.SrcMarkedAsPaidErrCountColumn) = System.Convert.DBNull
            End Sub
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsSrcUpdatedForShippingErrCountNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.SrcUpdatedForShippingErrCountColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetSrcUpdatedForShippingErrCountNull()
                Me(Me.tablebvc_Order.SrcUpdatedForShippingErrCountColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' A tax rate of 0 is a stored value and returns False. Only DBNull makes this True.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsTaxRateNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.TaxRateColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetTaxRateNull()
                Me(Me.tablebvc_Order.TaxRateColumn) = System.Convert.DBNull
            End Sub
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsCustomerServiceStatusDateNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.CustomerServiceStatusDateColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetCustomerServiceStatusDateNull()
                Me(Me.tablebvc_Order.CustomerServiceStatusDateColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' The email and phone back-order columns are separate. This checks the email column
            ''' only.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsBackOrderNotifiedByEmailNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.BackOrderNotifiedByEmailColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetBackOrderNotifiedByEmailNull()
                Me(Me.tablebvc_Order.BackOrderNotifiedByEmailColumn) = System.Convert.DBNull
            End Sub
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsBackOrderNotifiedByPhoneNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.BackOrderNotifiedByPhoneColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetBackOrderNotifiedByPhoneNull()
                Me(Me.tablebvc_Order.BackOrderNotifiedByPhoneColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Returns True when no address string has been stored.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsCustomerIPNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.CustomerIPColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetCustomerIPNull()
                ' Clearing the address stores DBNull, which is different from storing a blank
                ' string. IsCustomerIPNull returns True only for DBNull.
                Me(Me.tablebvc_Order.CustomerIPColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' A declared value of 0 returns False and DBNull returns True, so "no value given"
            ''' stays separate from "zero declared".
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsDeclaredValueNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.DeclaredValueColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetDeclaredValueNull()
                Me(Me.tablebvc_Order.DeclaredValueColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' The delivery-confirmation and signature-confirmation columns are tested
            ''' independently. One may be DBNull while the other holds a value.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsRequireDeliveryConfirmationNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.RequireDeliveryConfirmationColumn)
            End Function
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetRequireDeliveryConfirmationNull()
                ' Clears only the delivery-confirmation column. The signature-confirmation column
                ' stays as it was.
                Me(Me.tablebvc_Order.RequireDeliveryConfirmationColumn) = System.Convert.DBNull
            End Sub
            
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsRequireSignatureConfirmationNull() As Boolean
                Return Me.IsNull(Me.tablebvc_Order.RequireSignatureConfirmationColumn)
            End Function
            
            ''' <summary>
            ''' This is the last setter of the row. Like every other Set…Null here, it writes
            ''' System.Convert.DBNull through the indexer, so the same NoNullAllowed, ReadOnly and
            ''' deleted-row exceptions apply.
            ''' </summary>
            <DebuggerNonUserCodeAttribute(),  _
             GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetRequireSignatureConfirmationNull()
                Me(Me.tablebvc_Order.RequireSignatureConfirmationColumn) = System.Convert.DBNull
            End Sub
            
        End Class
        
    End Class
    
End Namespace
