Imports System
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
            ''' Writes DBNull.Value into the column; Convert.DBNull is that same instance. The
            ''' column must allow DBNull, or DataRow raises NoNullAllowedException and the old value
            ''' stays. On a row attached to a table, the write fires ColumnChanging and
            ''' ColumnChanged. Outside an open edit it moves an Unchanged row to Modified, so change
            ''' tracking picks up the clear like any other update.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetTotalPaymentRemindersSentNull()
                ' Indexing by the DataColumn object skips a lookup by name. The indexer still
                ' checks that the column belongs to this row's table and throws ArgumentException
                ' if it does not. Outside an open edit, the write also raises RowChanging and
                ' RowChanged with DataRowAction.Change.
                Me(Me.tableOrder.TotalPaymentRemindersSentColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' True only when the stored value is DBNull. A flag holding False returns False here,
            ''' so "not set" and "set to False" stay distinct.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsTrackingNumberProvidedNull() As Boolean
                ' DataRow.IsNull(DataColumn) tests the row's default version. A row marked Deleted
                ' has no default version, so this call throws DeletedRowInaccessibleException
                ' instead of returning False.
                Return Me.IsNull(Me.tableOrder.TrackingNumberProvidedColumn)
            End Function
            
            ''' <summary>
            ''' Clears this one flag only. Any tracking number held in other columns of the row is
            ''' left as it was.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetTrackingNumberProvidedNull()
                ' Clearing a column that already holds DBNull still runs the full write path.
                ' ColumnChanging and ColumnChanged handlers see the repeated clear as they would
                ' any other write.
                Me(Me.tableOrder.TrackingNumberProvidedColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' A stored total of 0 is a value, not a null. This returns False for 0 and True only
            ''' when the column holds DBNull.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsOrderSourceOrderTotalNull() As Boolean
                ' Example: a row loaded with 0 in this column and then accepted reads False here.
                ' After SetOrderSourceOrderTotalNull it reads True. IsNull(column,
                ' DataRowVersion.Original) still reads False until AcceptChanges copies the DBNull
                ' into the original version.
                Return Me.IsNull(Me.tableOrder.OrderSourceOrderTotalColumn)
            End Function
            
            ''' <summary>
            ''' Inside an open BeginEdit, the DBNull goes into the proposed version and becomes
            ''' current only on EndEdit. CancelEdit restores the earlier total.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetOrderSourceOrderTotalNull()
                ' Once an edit has ended, RejectChanges also brings back the stored total, because
                ' the write leaves the Original version alone. An Added row has no Original
                ' version, so RejectChanges removes that row instead of restoring anything.
                Me(Me.tableOrder.OrderSourceOrderTotalColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Reads the row's default version, which during an open edit is the proposed value. A
            ''' SetPackageSizeNull made in the same edit already reads back True here.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsPackageSizeNull() As Boolean
                ' The clear writes DBNull, not the column's DefaultValue. So this reads True after
                ' SetPackageSizeNull even when the column has a non-null default.
                Return Me.IsNull(Me.tableOrder.PackageSizeColumn)
            End Function
            
            ''' <summary>
            ''' A ColumnChanging handler on the table may throw and reject the DBNull, in which case
            ''' nothing is stored and the exception reaches the caller.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetPackageSizeNull()
                ' Once the write is committed, a DataView sorted or filtered on this column
                ' re-evaluates the row. A filter that tests the column can therefore drop the row
                ' from the view or bring it in.
                Me(Me.tableOrder.PackageSizeColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Any stored value, zero included, reads as not null. Only DBNull returns True, and
            ''' the call changes nothing on the row and raises no event.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsFeedBackIDNull() As Boolean
                Return Me.IsNull(Me.tableOrder.FeedBackIDColumn)
            End Function
            
            ''' <summary>
            ''' On a row marked Deleted the write throws DeletedRowInaccessibleException. Check
            ''' RowState first when clearing rows that may have been deleted.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetFeedBackIDNull()
                ' IsFeedBackIDNull throws the same exception on a Deleted row. A loop that mixes
                ' both calls over possibly deleted rows needs the RowState guard before either
                ' one.
                Me(Me.tableOrder.FeedBackIDColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsShippingWeightTotalOzNull() As Boolean
                ' After a deletion has been accepted, the row is no longer in its table and holds
                ' no record. Here that surfaces as RowNotInTableException rather than a result.
                Return Me.IsNull(Me.tableOrder.ShippingWeightTotalOzColumn)
            End Function
            
            ''' <summary>
            ''' Clears only ShippingWeightTotalOz. ShippingWeight is a separate column with its own
            ''' setter, so a caller that wants both empty must clear both.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShippingWeightTotalOzNull()
                ' Example: a row holds 12 in ShippingWeight and 24 in ShippingWeightTotalOz. After
                ' this call, IsShippingWeightNull reads False and IsShippingWeightTotalOzNull
                ' reads True.
                Me(Me.tableOrder.ShippingWeightTotalOzColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Through this pair the column can be in three states: a stored True, a stored False,
            ''' and DBNull. Only DBNull returns True here.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsLockedForeBayNull() As Boolean
                Return Me.IsNull(Me.tableOrder.LockedForeBayColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetLockedForeBayNull()
                ' On a row already in a table, a column marked ReadOnly rejects the write with
                ' ReadOnlyException. Nothing is stored and the row state stays as it was.
                Me(Me.tableOrder.LockedForeBayColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Reads the fee column only and returns True just for DBNull. A fee of zero is a
            ''' stored value and returns False.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsFinalValueTotalNull() As Boolean
                Return Me.IsNull(Me.tableOrder.FinalValueTotalColumn)
            End Function
            
            ''' <summary>
            ''' Clears this fee alone. No other total on the row is recomputed here;
            ''' PostingFeeTotal, PaypalFeeTotal and OrderSourceOrderTotal keep their values.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetFinalValueTotalNull()
                ' A ColumnChanging handler may replace e.ProposedValue. The value it supplies is
                ' then stored instead of DBNull, and this method gives no sign of the swap.
                Me(Me.tableOrder.FinalValueTotalColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' As with the other fee checks, a zero posting fee reads False. Code that sums fees
            ''' has to choose for itself what a DBNull fee adds.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsPostingFeeTotalNull() As Boolean
                Return Me.IsNull(Me.tableOrder.PostingFeeTotalColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetPostingFeeTotalNull()
                ' Calling this from a RowChanging handler for the same row throws
                ' InRowChangingEventException, because the row refuses value writes while that
                ' event is being raised.
                Me(Me.tableOrder.PostingFeeTotalColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsPaypalFeeTotalNull() As Boolean
                ' Only the current or proposed value is tested. To test the last accepted value,
                ' use the IsNull overload that takes DataRowVersion.Original.
                Return Me.IsNull(Me.tableOrder.PaypalFeeTotalColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetPaypalFeeTotalNull()
                ' AcceptChanges makes the DBNull the original value as well and returns the row to
                ' Unchanged. After that, RejectChanges can no longer bring back the earlier fee.
                Me(Me.tableOrder.PaypalFeeTotalColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsLockForBundlItemsNull() As Boolean
                ' Tests only LockForBundlItems. LockedForeBay is a separate column with its own
                ' pair of methods, and either can be DBNull while the other holds a value.
                Return Me.IsNull(Me.tableOrder.LockForBundlItemsColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetLockForBundlItemsNull()
                ' The write leaves DBNull, which is neither True nor False. Code that needs a
                ' two-state answer must check IsLockForBundlItemsNull before using the flag.
                Me(Me.tableOrder.LockForBundlItemsColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsShippingLocationIDNull() As Boolean
                ' An ID of zero is a stored value and reads False. Only DBNull makes this return
                ' True.
                Return Me.IsNull(Me.tableOrder.ShippingLocationIDColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShippingLocationIDNull()
                ' If this column is the child side of a DataRelation, the ForeignKeyConstraint
                ' check still runs on the write. A DBNull child value needs no matching parent
                ' row, so the clear passes that check.
                Me(Me.tableOrder.ShippingLocationIDColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsInventoryAdjustedNull() As Boolean
                ' Reads the flag as it stands in the default version. A clear made earlier in the
                ' same open edit already reads True here.
                Return Me.IsNull(Me.tableOrder.InventoryAdjustedColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetInventoryAdjustedNull()
                ' Only this flag is written. No other column of the row changes, so any related
                ' value has to be reset by the caller.
                Me(Me.tableOrder.InventoryAdjustedColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsStationIDNull() As Boolean
                ' Zero and DBNull stay distinct here: a station ID of 0 reads False, and only
                ' DBNull reads True.
                Return Me.IsNull(Me.tableOrder.StationIDColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetStationIDNull()
                ' Inside BeginEdit, the column events fire at once but RowChanging and RowChanged
                ' wait for EndEdit. CancelEdit then restores the earlier station ID.
                Me(Me.tableOrder.StationIDColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IseBayCheckoutStatusNull() As Boolean
                ' True only for DBNull. A checkout status holding any value, zero included, reads
                ' False.
                Return Me.IsNull(Me.tableOrder.eBayCheckoutStatusColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SeteBayCheckoutStatusNull()
                ' When a DataSet is written as XML, a column holding DBNull produces no element. A
                ' cleared checkout status is then absent from the output rather than present with
                ' a value.
                Me(Me.tableOrder.eBayCheckoutStatusColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IseBayPaymentStatusNull() As Boolean
                ' Reads only eBayPaymentStatus. eBayCheckoutStatus is a separate column, so one
                ' can be DBNull while the other holds a value.
                Return Me.IsNull(Me.tableOrder.eBayPaymentStatusColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SeteBayPaymentStatusNull()
                ' Clearing the payment status leaves eBayCheckoutStatus as it was. A caller that
                ' wants both empty has to call both setters.
                Me(Me.tableOrder.eBayPaymentStatusColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsMarkettingSourceIDNull() As Boolean
                ' The name is used as it stands in the column property. The test is the same
                ' IsNull on the default version as every other check here.
                Return Me.IsNull(Me.tableOrder.MarkettingSourceIDColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetMarkettingSourceIDNull()
                ' An Added row stays Added after this write. Only an Unchanged row moves to
                ' Modified.
                Me(Me.tableOrder.MarkettingSourceIDColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsCustomerServiceStatusNull() As Boolean
                ' Reads the status column alone. CustomerServiceStatusDate has its own check, so a
                ' status can be cleared while its date remains.
                Return Me.IsNull(Me.tableOrder.CustomerServiceStatusColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetCustomerServiceStatusNull()
                ' Clearing the status leaves CustomerServiceStatusDate in place. Clear that column
                ' through SetCustomerServiceStatusDateNull if both should be empty.
                Me(Me.tableOrder.CustomerServiceStatusColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsStatusDetailsNull() As Boolean
                ' Only DBNull reads True. Stored text reads False, however little it holds.
                Return Me.IsNull(Me.tableOrder.StatusDetailsColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetStatusDetailsNull()
                ' A Modified row after this write is picked up by DataSet.GetChanges and
                ' DataTable.GetChanges, so the clear travels with the other pending edits.
                Me(Me.tableOrder.StatusDetailsColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsInvoicePreprintedDateNull() As Boolean
                ' A stored date, even DateTime.MinValue, is a value and reads False. Only DBNull
                ' makes this return True.
                Return Me.IsNull(Me.tableOrder.InvoicePreprintedDateColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetInvoicePreprintedDateNull()
                ' Clearing the preprinted date does not touch InvoicePrintedDate. Each date has
                ' its own setter and check.
                Me(Me.tableOrder.InvoicePreprintedDateColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsInvoicePrintedDateNull() As Boolean
                ' Tests the printed date only. Its result is independent of
                ' IsInvoicePreprintedDateNull.
                Return Me.IsNull(Me.tableOrder.InvoicePrintedDateColumn)
            End Function
            
            ''' <summary>
            ''' InvoicePreprintedDate and InvoicePrintedDate are separate columns. Clearing the
            ''' printed date leaves the preprinted date in place, and the reverse holds as well.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetInvoicePrintedDateNull()
                ' Example: with both invoice dates set, calling this and then the two checks gives
                ' True from IsInvoicePrintedDateNull and False from IsInvoicePreprintedDateNull.
                Me(Me.tableOrder.InvoicePrintedDateColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsGoogleOrderNumberNull() As Boolean
                ' Reads the default version only. On a row marked Deleted it throws instead of
                ' answering, like every check in this class.
                Return Me.IsNull(Me.tableOrder.GoogleOrderNumberColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetGoogleOrderNumberNull()
                ' Clearing this column changes no other order number or identifier on the row.
                Me(Me.tableOrder.GoogleOrderNumberColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsSiteCodeNull() As Boolean
                ' True only for DBNull. Any stored code reads False.
                Return Me.IsNull(Me.tableOrder.SiteCodeColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetSiteCodeNull()
                ' If the column is part of a UniqueConstraint or the table's primary key, the
                ' write is checked against those constraints like any other value.
                Me(Me.tableOrder.SiteCodeColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Tests the IsInDispute column. A dispute flag stored as False is a value and returns
            ''' False here.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsIsInDisputeNull() As Boolean
                Return Me.IsNull(Me.tableOrder.IsInDisputeColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetIsInDisputeNull()
                ' Writes DBNull, not False. A later IsIsInDisputeNull returns True, which a caller
                ' that only tests for False would miss.
                Me(Me.tableOrder.IsInDisputeColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsDisputeStartedOnNull() As Boolean
                ' A start date read back as DBNull tells nothing about IsInDispute. Check each
                ' column with its own method.
                Return Me.IsNull(Me.tableOrder.DisputeStartedOnColumn)
            End Function
            
            ''' <summary>
            ''' Clearing the start date leaves IsInDispute unchanged. These two columns are not kept
            ''' in step by this row, so a row can be flagged in dispute with no start date.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetDisputeStartedOnNull()
                ' Outside an edit, each clear is its own change. Clearing IsInDispute and
                ' DisputeStartedOn raises two rounds of row events unless both calls sit between
                ' BeginEdit and EndEdit, which raises one.
                Me(Me.tableOrder.DisputeStartedOnColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' A count of 0 returns False; only DBNull returns True. A caller that wants to treat a
            ''' missing count as zero has to do that mapping itself.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsSrcMarkedAsPaidErrCountNull() As Boolean
                Return Me.IsNull(Me.tableOrder.SrcMarkedAsPaidErrCountColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetSrcMarkedAsPaidErrCountNull()
                ' Clearing is not the same as resetting to 0. Afterwards
                ' IsSrcMarkedAsPaidErrCountNull returns True, whereas writing 0 would make it
                ' return False.
                Me(Me.tableOrder.SrcMarkedAsPaidErrCountColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' Same rule as the paid-error count: 0 is a stored value, and only DBNull counts as
            ''' empty.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsSrcUpdatedForShippingErrCountNull() As Boolean
                Return Me.IsNull(Me.tableOrder.SrcUpdatedForShippingErrCountColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetSrcUpdatedForShippingErrCountNull()
                ' Clears only the shipping error count. The paid error count has its own setter
                ' and keeps its value.
                Me(Me.tableOrder.SrcUpdatedForShippingErrCountColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsTaxRateNull() As Boolean
                ' A rate of 0 reads False. Only DBNull reads True.
                Return Me.IsNull(Me.tableOrder.TaxRateColumn)
            End Function
            
            ''' <summary>
            ''' The rate column must allow DBNull for this clear to succeed. A stored rate of 0 is
            ''' different from a cleared one when read back through IsTaxRateNull.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetTaxRateNull()
                ' Example: a row loaded with a rate of 0.08 and accepted reads False from
                ' IsTaxRateNull. After this call it reads True, and the Original version still
                ' holds 0.08 until AcceptChanges.
                Me(Me.tableOrder.TaxRateColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsCustomerServiceStatusDateNull() As Boolean
                ' Tests the status date on its own. The status text beside it may still hold a
                ' value.
                Return Me.IsNull(Me.tableOrder.CustomerServiceStatusDateColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetCustomerServiceStatusDateNull()
                ' Leaves CustomerServiceStatus in place. A row can then carry a status with no
                ' date.
                Me(Me.tableOrder.CustomerServiceStatusDateColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsBackOrderNotifiedByEmailNull() As Boolean
                ' Email and phone notifications are separate columns. This checks the email column
                ' alone.
                Return Me.IsNull(Me.tableOrder.BackOrderNotifiedByEmailColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetBackOrderNotifiedByEmailNull()
                ' Clearing the email flag does not touch BackOrderNotifiedByPhone.
                Me(Me.tableOrder.BackOrderNotifiedByEmailColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsBackOrderNotifiedByPhoneNull() As Boolean
                ' Returns True only when the phone flag holds DBNull. A stored False reads False.
                Return Me.IsNull(Me.tableOrder.BackOrderNotifiedByPhoneColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetBackOrderNotifiedByPhoneNull()
                ' Clearing the phone flag leaves the email flag as it was. Each has its own
                ' setter.
                Me(Me.tableOrder.BackOrderNotifiedByPhoneColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsCustomerIPNull() As Boolean
                ' True only for DBNull. Any stored text reads False.
                Return Me.IsNull(Me.tableOrder.CustomerIPColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetCustomerIPNull()
                ' DataRow writes are not synchronized. Code that clears this or any other column
                ' from several threads on the same DataSet needs its own locking.
                Me(Me.tableOrder.CustomerIPColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsDeclaredValueNull() As Boolean
                ' A declared value of 0 is stored and reads False. Only DBNull reads True.
                Return Me.IsNull(Me.tableOrder.DeclaredValueColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetDeclaredValueNull()
                ' A cleared declared value drops out of any DataColumn expression that reads it,
                ' and such an expression is recomputed after the write.
                Me(Me.tableOrder.DeclaredValueColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsRequireDeliveryConfirmationNull() As Boolean
                Return Me.IsNull(Me.tableOrder.RequireDeliveryConfirmationColumn)
            End Function
            
            ''' <summary>
            ''' Clears only the delivery confirmation column. RequireSignatureConfirmation is read
            ''' and cleared separately, so the two options can end up in different states.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetRequireDeliveryConfirmationNull()
                Me(Me.tableOrder.RequireDeliveryConfirmationColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsRequireSignatureConfirmationNull() As Boolean
                ' Reads the signature option alone. Its result does not follow
                ' IsRequireDeliveryConfirmationNull.
                Return Me.IsNull(Me.tableOrder.RequireSignatureConfirmationColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetRequireSignatureConfirmationNull()
                ' Clears only RequireSignatureConfirmation. RequireDeliveryConfirmation keeps
                ' whatever it held.
                Me(Me.tableOrder.RequireSignatureConfirmationColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsShipViaEndiciaNull() As Boolean
                ' Three states are possible for this flag: True, False, and DBNull. Only the last
                ' returns True here.
                Return Me.IsNull(Me.tableOrder.ShipViaEndiciaColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShipViaEndiciaNull()
                ' Writes DBNull, so a later check for False alone will not match the cleared flag.
                Me(Me.tableOrder.ShipViaEndiciaColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsShippingWeightNull() As Boolean
                ' A weight of 0 is stored and reads False. Only DBNull means the column is empty.
                Return Me.IsNull(Me.tableOrder.ShippingWeightColumn)
            End Function
            
            ''' <summary>
            ''' Clears only ShippingWeight. ShippingWeightTotalOz keeps whatever it held.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetShippingWeightNull()
                ' Like every setter here, it does not check IsShippingWeightNull first. The write,
                ' with its events and row-state change, happens whether or not the column already
                ' holds DBNull.
                Me(Me.tableOrder.ShippingWeightColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsInsuranceTotalNull() As Boolean
                ' An insurance total of 0 reads False. Only DBNull reads True.
                Return Me.IsNull(Me.tableOrder.InsuranceTotalColumn)
            End Function
            
            ''' <summary>
            ''' InsuranceTotal and InsuranceID are cleared independently. Clearing the total keeps
            ''' the ID, so a row can carry an insurance ID with no total.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetInsuranceTotalNull()
                Me(Me.tableOrder.InsuranceTotalColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsInsuranceIDNull() As Boolean
                ' Tests only InsuranceID. Its answer is independent of IsInsuranceTotalNull.
                Return Me.IsNull(Me.tableOrder.InsuranceIDColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetInsuranceIDNull()
                ' Clearing the ID leaves InsuranceTotal in place, so a row can carry a total with
                ' no ID.
                Me(Me.tableOrder.InsuranceIDColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsFeedBackRemindersCountNull() As Boolean
                ' A count of 0 reads False. Only DBNull reads True.
                Return Me.IsNull(Me.tableOrder.FeedBackRemindersCountColumn)
            End Function
            
            ''' <summary>
            ''' Clearing the reminder count leaves FeedBackRemindersLastSentOn in place. The row can
            ''' then hold a last-sent date with no count.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetFeedBackRemindersCountNull()
                Me(Me.tableOrder.FeedBackRemindersCountColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsFeedBackRemindersLastSentOnNull() As Boolean
                ' Tests the last-sent date alone. FeedBackRemindersCount may still hold a value
                ' when this returns True.
                Return Me.IsNull(Me.tableOrder.FeedBackRemindersLastSentOnColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetFeedBackRemindersLastSentOnNull()
                ' Clears the date and leaves FeedBackRemindersCount unchanged. A row can then hold
                ' a count with no last-sent date.
                Me(Me.tableOrder.FeedBackRemindersLastSentOnColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsPaymentRemindersLastSentOnNull() As Boolean
                ' Reads the default version. A clear made inside an open edit already shows here
                ' before EndEdit.
                Return Me.IsNull(Me.tableOrder.PaymentRemindersLastSentOnColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetPaymentRemindersLastSentOnNull()
                ' Clears the last-sent date only. PaymentRemindersCount and
                ' TotalPaymentRemindersSent are separate columns and are not reset with it.
                Me(Me.tableOrder.PaymentRemindersLastSentOnColumn) = System.Convert.DBNull
            End Sub
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsPaymentRemindersCountNull() As Boolean
                ' A reminder count of 0 reads False. Only DBNull reads True, and
                ' TotalPaymentRemindersSent is tested separately.
                Return Me.IsNull(Me.tableOrder.PaymentRemindersCountColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetPaymentRemindersCountNull()
                ' Clears the per-order count alone. TotalPaymentRemindersSent and
                ' PaymentRemindersLastSentOn keep their values.
                Me(Me.tableOrder.PaymentRemindersCountColumn) = System.Convert.DBNull
            End Sub
            
            ''' <summary>
            ''' True only for DBNull. An order whose wholesale flag holds False returns False, so a
            ''' cleared flag and a False flag are never confused.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function IsIsWholeSaleOrderNull() As Boolean
                Return Me.IsNull(Me.tableOrder.IsWholeSaleOrderColumn)
            End Function
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub SetIsWholeSaleOrderNull()
                ' Returns nothing. A failed write shows up only as an exception such as
                ' NoNullAllowedException, and a ColumnChanging handler can swap in another value.
                ' A caller that must be sure the column ended up cleared can check
                ' IsIsWholeSaleOrderNull afterwards.
                Me(Me.tableOrder.IsWholeSaleOrderColumn) = System.Convert.DBNull
            End Sub
        End Class
        
    End Class
    
End Namespace
