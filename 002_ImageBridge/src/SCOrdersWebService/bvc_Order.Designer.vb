Namespace SCOrdersWebService
Partial Public Class bvc_Order
    Inherits Global.System.Data.DataSet
    
    Partial Public Class bvc_OrderDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property InvoicePrintedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePrinted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ShippingCarrierColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShippingCarrier
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CompanyIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SrcUpdatedForShippingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSrcUpdatedForShipping
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SrcUpdatedOnForShippingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSrcUpdatedOnForShipping
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SrcMarkedAsPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSrcMarkedAsPaid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OrderConfirmationSentToBuyerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderConfirmationSentToBuyer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PaymentConfirmationSentToBuyerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentConfirmationSentToBuyer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ShippingConfirmationSentToBuyerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShippingConfirmationSentToBuyer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TotalPaymentRemindersSentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalPaymentRemindersSent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TrackingNumberProvidedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrackingNumberProvided
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property OrderSourceOrderTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderSourceOrderTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PackageSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPackageSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FeedBackIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFeedBackID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ShippingWeightTotalOzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShippingWeightTotalOz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LockedForeBayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLockedForeBay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FinalValueTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFinalValueTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PostingFeeTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostingFeeTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PaypalFeeTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaypalFeeTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LockForBundlItemsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLockForBundlItems
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ShippingLocationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShippingLocationID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property InventoryAdjustedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInventoryAdjusted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property StationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStationID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property eBayCheckoutStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneBayCheckoutStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property eBayPaymentStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneBayPaymentStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MarkettingSourceIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMarkettingSourceID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CustomerServiceStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerServiceStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property StatusDetailsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatusDetails
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property InvoicePreprintedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePreprintedDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property InvoicePrintedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoicePrintedDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property GoogleOrderNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGoogleOrderNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SiteCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IsInDisputeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsInDispute
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DisputeStartedOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisputeStartedOn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SrcMarkedAsPaidErrCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSrcMarkedAsPaidErrCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SrcUpdatedForShippingErrCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSrcUpdatedForShippingErrCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TaxRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CustomerServiceStatusDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerServiceStatusDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BackOrderNotifiedByEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBackOrderNotifiedByEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BackOrderNotifiedByPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBackOrderNotifiedByPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CustomerIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerIP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DeclaredValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeclaredValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RequireDeliveryConfirmationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRequireDeliveryConfirmation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RequireSignatureConfirmationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRequireSignatureConfirmation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ShipViaEndiciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShipViaEndicia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ShippingWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShippingWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property InsuranceTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInsuranceTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property InsuranceIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInsuranceID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FeedBackRemindersCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFeedBackRemindersCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property FeedBackRemindersLastSentOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFeedBackRemindersLastSentOn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PaymentRemindersLastSentOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentRemindersLastSentOn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PaymentRemindersCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentRemindersCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As bvc_OrderRow
            Get
                Return CType(Me.Rows(index),bvc_OrderRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event bvc_OrderRowChanging As bvc_OrderRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event bvc_OrderRowChanged As bvc_OrderRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event bvc_OrderRowDeleting As bvc_OrderRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event bvc_OrderRowDeleted As bvc_OrderRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub Addbvc_OrderRow(ByVal row As bvc_OrderRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function Addbvc_OrderRow( _
                    ByVal CompletedOrderID As String,  _
                    ByVal UserID As Integer,  _
                    ByVal UserName As String,  _
                    ByVal SubTotal As Double,  _
                    ByVal TaxTotal As Double,  _
                    ByVal ShippingTotal As Double,  _
                    ByVal OrderDiscountsTotal As Double,  _
                    ByVal ShippingDiscountsTotal As Double,  _
                    ByVal GrandTotal As Double,  _
                    ByVal TimeOfOrder As Date,  _
                    ByVal StatusCode As Integer,  _
                    ByVal PaymentStatus As Integer,  _
                    ByVal AffiliateID As Integer,  _
                    ByVal HandlingFee As Double,  _
                    ByVal DownloadKey As String,  _
                    ByVal LastUpdated As Date,  _
                    ByVal Salt As String,  _
                    ByVal GiftWrapCharge As Double,  _
                    ByVal Instructions As String,  _
                    ByVal BillingAddress As String,  _
                    ByVal ShippingStatus As Integer,  _
                    ByVal OrderSource As Integer,  _
                    ByVal OrderSourceOrderID As String,  _
                    ByVal ShippingMethodSelected As String,  _
                    ByVal ShippingServiceCost As Double,  _
                    ByVal ShippingAddress As String,  _
                    ByVal bExported As Boolean,  _
                    ByVal ExportedToRMS As Boolean,  _
                    ByVal PaymentDate As Date,  _
                    ByVal bRushOrder As Boolean,  _
                    ByVal IseBayUpdatedForShipping As Boolean,  _
                    ByVal IsShippingDelivered As Boolean,  _
                    ByVal IsFeedBackReceived As Boolean,  _
                    ByVal InvoicePrinted As Boolean,  _
                    ByVal ShippingCarrier As String,  _
                    ByVal CompanyID As Integer,  _
                    ByVal SrcUpdatedForShipping As Boolean,  _
                    ByVal SrcUpdatedOnForShipping As Date,  _
                    ByVal SrcMarkedAsPaid As Boolean,  _
                    ByVal OrderConfirmationSentToBuyer As Boolean,  _
                    ByVal PaymentConfirmationSentToBuyer As Boolean,  _
                    ByVal ShippingConfirmationSentToBuyer As Boolean,  _
                    ByVal TotalPaymentRemindersSent As Integer,  _
                    ByVal TrackingNumberProvided As String,  _
                    ByVal OrderSourceOrderTotal As Double,  _
                    ByVal PackageSize As Integer,  _
                    ByVal FeedBackID As String,  _
                    ByVal ShippingWeightTotalOz As Integer,  _
                    ByVal LockedForeBay As Boolean,  _
                    ByVal FinalValueTotal As Double,  _
                    ByVal PostingFeeTotal As Double,  _
                    ByVal PaypalFeeTotal As Double,  _
                    ByVal LockForBundlItems As Boolean,  _
                    ByVal ShippingLocationID As Integer,  _
                    ByVal InventoryAdjusted As Boolean,  _
                    ByVal StationID As Integer,  _
                    ByVal eBayCheckoutStatus As Integer,  _
                    ByVal eBayPaymentStatus As Integer,  _
                    ByVal MarkettingSourceID As Integer,  _
                    ByVal CustomerServiceStatus As Integer,  _
                    ByVal StatusDetails As String,  _
                    ByVal InvoicePreprintedDate As Date,  _
                    ByVal InvoicePrintedDate As Date,  _
                    ByVal GoogleOrderNumber As String,  _
                    ByVal SiteCode As Integer,  _
                    ByVal IsInDispute As Boolean,  _
                    ByVal DisputeStartedOn As Date,  _
                    ByVal SrcMarkedAsPaidErrCount As Integer,  _
                    ByVal SrcUpdatedForShippingErrCount As Integer,  _
                    ByVal TaxRate As Double,  _
                    ByVal CustomerServiceStatusDate As Date,  _
                    ByVal BackOrderNotifiedByEmail As Boolean,  _
                    ByVal BackOrderNotifiedByPhone As Boolean,  _
                    ByVal CustomerIP As String,  _
                    ByVal DeclaredValue As Double,  _
                    ByVal RequireDeliveryConfirmation As Boolean,  _
                    ByVal RequireSignatureConfirmation As Boolean,  _
                    ByVal ShipViaEndicia As Boolean,  _
                    ByVal ShippingWeight As Double,  _
                    ByVal InsuranceTotal As Double,  _
                    ByVal InsuranceID As Integer,  _
                    ByVal FeedBackRemindersCount As Integer,  _
                    ByVal FeedBackRemindersLastSentOn As Date,  _
                    ByVal PaymentRemindersLastSentOn As Date,  _
                    ByVal PaymentRemindersCount As Integer) As bvc_OrderRow
            Dim rowbvc_OrderRow As bvc_OrderRow = CType(Me.NewRow,bvc_OrderRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, CompletedOrderID, UserID, UserName, SubTotal, TaxTotal, ShippingTotal, OrderDiscountsTotal, ShippingDiscountsTotal, GrandTotal, TimeOfOrder, StatusCode, PaymentStatus, AffiliateID, HandlingFee, DownloadKey, LastUpdated, Salt, GiftWrapCharge, Instructions, BillingAddress, ShippingStatus, OrderSource, OrderSourceOrderID, ShippingMethodSelected, ShippingServiceCost, ShippingAddress, bExported, ExportedToRMS, PaymentDate, bRushOrder, IseBayUpdatedForShipping, IsShippingDelivered, IsFeedBackReceived, InvoicePrinted, ShippingCarrier, CompanyID, SrcUpdatedForShipping, SrcUpdatedOnForShipping, SrcMarkedAsPaid, OrderConfirmationSentToBuyer, PaymentConfirmationSentToBuyer, ShippingConfirmationSentToBuyer, TotalPaymentRemindersSent, TrackingNumberProvided, OrderSourceOrderTotal, PackageSize, FeedBackID, ShippingWeightTotalOz, LockedForeBay, FinalValueTotal, PostingFeeTotal, PaypalFeeTotal, LockForBundlItems, ShippingLocationID, InventoryAdjusted, StationID, eBayCheckoutStatus, eBayPaymentStatus, MarkettingSourceID, CustomerServiceStatus, StatusDetails, InvoicePreprintedDate, InvoicePrintedDate, GoogleOrderNumber, SiteCode, IsInDispute, DisputeStartedOn, SrcMarkedAsPaidErrCount, SrcUpdatedForShippingErrCount, TaxRate, CustomerServiceStatusDate, BackOrderNotifiedByEmail, BackOrderNotifiedByPhone, CustomerIP, DeclaredValue, RequireDeliveryConfirmation, RequireSignatureConfirmation, ShipViaEndicia, ShippingWeight, InsuranceTotal, InsuranceID, FeedBackRemindersCount, FeedBackRemindersLastSentOn, PaymentRemindersLastSentOn, PaymentRemindersCount}
            rowbvc_OrderRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowbvc_OrderRow)
            Return rowbvc_OrderRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As bvc_OrderRow
            Return CType(Me.Rows.Find(New Object() {ID}),bvc_OrderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As bvc_OrderDataTable = CType(MyBase.Clone,bvc_OrderDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New bvc_OrderDataTable()
        End Function
        
    End Class
    
End Class
End Namespace
