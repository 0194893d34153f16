Option Strict Off
Option Explicit On

Namespace SCOrdersWebService
Partial Public Class bvc_Order
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OrderDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnCompletedOrderID As Global.System.Data.DataColumn
        
        Private columnUserID As Global.System.Data.DataColumn
        
        Private columnUserName As Global.System.Data.DataColumn
        
        Private columnSubTotal As Global.System.Data.DataColumn
        
        Private columnTaxTotal As Global.System.Data.DataColumn
        
        Private columnShippingTotal As Global.System.Data.DataColumn
        
        Private columnOrderDiscountsTotal As Global.System.Data.DataColumn
        
        Private columnShippingDiscountsTotal As Global.System.Data.DataColumn
        
        Private columnGrandTotal As Global.System.Data.DataColumn
        
        Private columnTimeOfOrder As Global.System.Data.DataColumn
        
        Private columnStatusCode As Global.System.Data.DataColumn
        
        Private columnPaymentStatus As Global.System.Data.DataColumn
        
        Private columnAffiliateID As Global.System.Data.DataColumn
        
        Private columnHandlingFee As Global.System.Data.DataColumn
        
        Private columnDownloadKey As Global.System.Data.DataColumn
        
        Private columnLastUpdated As Global.System.Data.DataColumn
        
        Private columnSalt As Global.System.Data.DataColumn
        
        Private columnGiftWrapCharge As Global.System.Data.DataColumn
        
        Private columnInstructions As Global.System.Data.DataColumn
        
        Private columnBillingAddress As Global.System.Data.DataColumn
        
        Private columnShippingStatus As Global.System.Data.DataColumn
        
        Private columnOrderSource As Global.System.Data.DataColumn
        
        Private columnOrderSourceOrderID As Global.System.Data.DataColumn
        
        Private columnShippingMethodSelected As Global.System.Data.DataColumn
        
        Private columnShippingServiceCost As Global.System.Data.DataColumn
        
        Private columnShippingAddress As Global.System.Data.DataColumn
        
        Private columnbExported As Global.System.Data.DataColumn
        
        Private columnExportedToRMS As Global.System.Data.DataColumn
        
        Private columnPaymentDate As Global.System.Data.DataColumn
        
        Private columnbRushOrder As Global.System.Data.DataColumn
        
        Private columnIseBayUpdatedForShipping As Global.System.Data.DataColumn
        
        Private columnIsShippingDelivered As Global.System.Data.DataColumn
        
        Private columnIsFeedBackReceived As Global.System.Data.DataColumn
        
        Private columnInvoicePrinted As Global.System.Data.DataColumn
        
        Private columnShippingCarrier As Global.System.Data.DataColumn
        
        Private columnCompanyID As Global.System.Data.DataColumn
        
        Private columnSrcUpdatedForShipping As Global.System.Data.DataColumn
        
        Private columnSrcUpdatedOnForShipping As Global.System.Data.DataColumn
        
        Private columnSrcMarkedAsPaid As Global.System.Data.DataColumn
        
        Private columnOrderConfirmationSentToBuyer As Global.System.Data.DataColumn
        
        Private columnPaymentConfirmationSentToBuyer As Global.System.Data.DataColumn
        
        Private columnShippingConfirmationSentToBuyer As Global.System.Data.DataColumn
        
        Private columnTotalPaymentRemindersSent As Global.System.Data.DataColumn
        
        Private columnTrackingNumberProvided As Global.System.Data.DataColumn
        
        Private columnOrderSourceOrderTotal As Global.System.Data.DataColumn
        
        Private columnPackageSize As Global.System.Data.DataColumn
        
        Private columnFeedBackID As Global.System.Data.DataColumn
        
        Private columnShippingWeightTotalOz As Global.System.Data.DataColumn
        
        Private columnLockedForeBay As Global.System.Data.DataColumn
        
        Private columnFinalValueTotal As Global.System.Data.DataColumn
        
        Private columnPostingFeeTotal As Global.System.Data.DataColumn
        
        Private columnPaypalFeeTotal As Global.System.Data.DataColumn
        
        Private columnLockForBundlItems As Global.System.Data.DataColumn
        
        Private columnShippingLocationID As Global.System.Data.DataColumn
        
        Private columnInventoryAdjusted As Global.System.Data.DataColumn
        
        Private columnStationID As Global.System.Data.DataColumn
        
        Private columneBayCheckoutStatus As Global.System.Data.DataColumn
        
        Private columneBayPaymentStatus As Global.System.Data.DataColumn
        
        Private columnMarkettingSourceID As Global.System.Data.DataColumn
        
        Private columnCustomerServiceStatus As Global.System.Data.DataColumn
        
        Private columnStatusDetails As Global.System.Data.DataColumn
        
        Private columnInvoicePreprintedDate As Global.System.Data.DataColumn
        
        Private columnInvoicePrintedDate As Global.System.Data.DataColumn
        
        Private columnGoogleOrderNumber As Global.System.Data.DataColumn
        
        Private columnSiteCode As Global.System.Data.DataColumn
        
        Private columnIsInDispute As Global.System.Data.DataColumn
        
        Private columnDisputeStartedOn As Global.System.Data.DataColumn
        
        Private columnSrcMarkedAsPaidErrCount As Global.System.Data.DataColumn
        
        Private columnSrcUpdatedForShippingErrCount As Global.System.Data.DataColumn
        
        Private columnTaxRate As Global.System.Data.DataColumn
        
        Private columnCustomerServiceStatusDate As Global.System.Data.DataColumn
        
        Private columnBackOrderNotifiedByEmail As Global.System.Data.DataColumn
        
        Private columnBackOrderNotifiedByPhone As Global.System.Data.DataColumn
        
        Private columnCustomerIP As Global.System.Data.DataColumn
        
        Private columnDeclaredValue As Global.System.Data.DataColumn
        
        Private columnRequireDeliveryConfirmation As Global.System.Data.DataColumn
        
        Private columnRequireSignatureConfirmation As Global.System.Data.DataColumn
        
        Private columnShipViaEndicia As Global.System.Data.DataColumn
        
        Private columnShippingWeight As Global.System.Data.DataColumn
        
        Private columnInsuranceTotal As Global.System.Data.DataColumn
        
        Private columnInsuranceID As Global.System.Data.DataColumn
        
        Private columnFeedBackRemindersCount As Global.System.Data.DataColumn
        
        Private columnFeedBackRemindersLastSentOn As Global.System.Data.DataColumn
        
        Private columnPaymentRemindersLastSentOn As Global.System.Data.DataColumn
        
        Private columnPaymentRemindersCount As Global.System.Data.DataColumn
        
        Private columnIsWholeSaleOrder As Global.System.Data.DataColumn
        
        Private columnIsConfirmed As Global.System.Data.DataColumn
        
        Private columnConfirmedBy As Global.System.Data.DataColumn
        
        Private columnConfirmedOn As Global.System.Data.DataColumn
        
        Private columnAllowCombineShipping As Global.System.Data.DataColumn
        
        Private columnDropShipStatus As Global.System.Data.DataColumn
        
        Private columnSalesRepId As Global.System.Data.DataColumn
        
        Private columnReadyToShip As Global.System.Data.DataColumn
        
        Private columnReadyToProcess As Global.System.Data.DataColumn
        
        Private columnReferralURL As Global.System.Data.DataColumn
        
        Private columnHowHeard As Global.System.Data.DataColumn
        
        Private columnParentOrderID As Global.System.Data.DataColumn
        
        Private columneBaySellingManagerSalesRecordNumber As Global.System.Data.DataColumn
        
        Private columnIsGiftOrder As Global.System.Data.DataColumn
        
        Private columnShippingPhoneNumber As Global.System.Data.DataColumn
        
        Private columnShippingZipCode As Global.System.Data.DataColumn
        
        Private columnImportSourceUniqueID As Global.System.Data.DataColumn
        
        Private columnOrderSiteCode As Global.System.Data.DataColumn
        
        Private columnOrderCurrencyCode As Global.System.Data.DataColumn
        
        Private columnFBAShippingStatus As Global.System.Data.DataColumn
        
        Private columnShippingSource As Global.System.Data.DataColumn
        
        Private columnAddressVerified As Global.System.Data.DataColumn
        
        Private columnAddressVerificationError As Global.System.Data.DataColumn
        
        Private columnAddressVerificationFailureCount As Global.System.Data.DataColumn
        
        Private columnShippingMethodRequested As Global.System.Data.DataColumn
        
        Private columnUniqueOrderSourceOrderID As Global.System.Data.DataColumn
        
        Private columnShippedBy As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnCompletedOrderID = MyBase.Columns("CompletedOrderID")
            Me.columnUserID = MyBase.Columns("UserID")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnSubTotal = MyBase.Columns("SubTotal")
            Me.columnTaxTotal = MyBase.Columns("TaxTotal")
            Me.columnShippingTotal = MyBase.Columns("ShippingTotal")
            Me.columnOrderDiscountsTotal = MyBase.Columns("OrderDiscountsTotal")
            Me.columnShippingDiscountsTotal = MyBase.Columns("ShippingDiscountsTotal")
            Me.columnGrandTotal = MyBase.Columns("GrandTotal")
            Me.columnTimeOfOrder = MyBase.Columns("TimeOfOrder")
            Me.columnStatusCode = MyBase.Columns("StatusCode")
            Me.columnPaymentStatus = MyBase.Columns("PaymentStatus")
            Me.columnAffiliateID = MyBase.Columns("AffiliateID")
            Me.columnHandlingFee = MyBase.Columns("HandlingFee")
            Me.columnDownloadKey = MyBase.Columns("DownloadKey")
            Me.columnLastUpdated = MyBase.Columns("LastUpdated")
            Me.columnSalt = MyBase.Columns("Salt")
            Me.columnGiftWrapCharge = MyBase.Columns("GiftWrapCharge")
            Me.columnInstructions = MyBase.Columns("Instructions")
            Me.columnBillingAddress = MyBase.Columns("BillingAddress")
            Me.columnShippingStatus = MyBase.Columns("ShippingStatus")
            Me.columnOrderSource = MyBase.Columns("OrderSource")
            Me.columnOrderSourceOrderID = MyBase.Columns("OrderSourceOrderID")
            Me.columnShippingMethodSelected = MyBase.Columns("ShippingMethodSelected")
            Me.columnShippingServiceCost = MyBase.Columns("ShippingServiceCost")
            Me.columnShippingAddress = MyBase.Columns("ShippingAddress")
            Me.columnbExported = MyBase.Columns("bExported")
            Me.columnExportedToRMS = MyBase.Columns("ExportedToRMS")
            Me.columnPaymentDate = MyBase.Columns("PaymentDate")
            Me.columnbRushOrder = MyBase.Columns("bRushOrder")
            Me.columnIseBayUpdatedForShipping = MyBase.Columns("IseBayUpdatedForShipping")
            Me.columnIsShippingDelivered = MyBase.Columns("IsShippingDelivered")
            Me.columnIsFeedBackReceived = MyBase.Columns("IsFeedBackReceived")
            Me.columnInvoicePrinted = MyBase.Columns("InvoicePrinted")
            Me.columnShippingCarrier = MyBase.Columns("ShippingCarrier")
            Me.columnCompanyID = MyBase.Columns("CompanyID")
            Me.columnSrcUpdatedForShipping = MyBase.Columns("SrcUpdatedForShipping")
            Me.columnSrcUpdatedOnForShipping = MyBase.Columns("SrcUpdatedOnForShipping")
            Me.columnSrcMarkedAsPaid = MyBase.Columns("SrcMarkedAsPaid")
            Me.columnOrderConfirmationSentToBuyer = MyBase.Columns("OrderConfirmationSentToBuyer")
            Me.columnPaymentConfirmationSentToBuyer = MyBase.Columns("PaymentConfirmationSentToBuyer")
            Me.columnShippingConfirmationSentToBuyer = MyBase.Columns("ShippingConfirmationSentToBuyer")
            Me.columnTotalPaymentRemindersSent = MyBase.Columns("TotalPaymentRemindersSent")
            Me.columnTrackingNumberProvided = MyBase.Columns("TrackingNumberProvided")
            Me.columnOrderSourceOrderTotal = MyBase.Columns("OrderSourceOrderTotal")
            Me.columnPackageSize = MyBase.Columns("PackageSize")
            Me.columnFeedBackID = MyBase.Columns("FeedBackID")
            Me.columnShippingWeightTotalOz = MyBase.Columns("ShippingWeightTotalOz")
            Me.columnLockedForeBay = MyBase.Columns("LockedForeBay")
            Me.columnFinalValueTotal = MyBase.Columns("FinalValueTotal")
            Me.columnPostingFeeTotal = MyBase.Columns("PostingFeeTotal")
            Me.columnPaypalFeeTotal = MyBase.Columns("PaypalFeeTotal")
            Me.columnLockForBundlItems = MyBase.Columns("LockForBundlItems")
            Me.columnShippingLocationID = MyBase.Columns("ShippingLocationID")
            Me.columnInventoryAdjusted = MyBase.Columns("InventoryAdjusted")
            Me.columnStationID = MyBase.Columns("StationID")
            Me.columneBayCheckoutStatus = MyBase.Columns("eBayCheckoutStatus")
            Me.columneBayPaymentStatus = MyBase.Columns("eBayPaymentStatus")
            Me.columnMarkettingSourceID = MyBase.Columns("MarkettingSourceID")
            Me.columnCustomerServiceStatus = MyBase.Columns("CustomerServiceStatus")
            Me.columnStatusDetails = MyBase.Columns("StatusDetails")
            Me.columnInvoicePreprintedDate = MyBase.Columns("InvoicePreprintedDate")
            Me.columnInvoicePrintedDate = MyBase.Columns("InvoicePrintedDate")
            Me.columnGoogleOrderNumber = MyBase.Columns("GoogleOrderNumber")
            Me.columnSiteCode = MyBase.Columns("SiteCode")
            Me.columnIsInDispute = MyBase.Columns("IsInDispute")
            Me.columnDisputeStartedOn = MyBase.Columns("DisputeStartedOn")
            Me.columnSrcMarkedAsPaidErrCount = MyBase.Columns("SrcMarkedAsPaidErrCount")
            Me.columnSrcUpdatedForShippingErrCount = MyBase.Columns("SrcUpdatedForShippingErrCount")
            Me.columnTaxRate = MyBase.Columns("TaxRate")
            Me.columnCustomerServiceStatusDate = MyBase.Columns("CustomerServiceStatusDate")
            Me.columnBackOrderNotifiedByEmail = MyBase.Columns("BackOrderNotifiedByEmail")
            Me.columnBackOrderNotifiedByPhone = MyBase.Columns("BackOrderNotifiedByPhone")
            Me.columnCustomerIP = MyBase.Columns("CustomerIP")
            Me.columnDeclaredValue = MyBase.Columns("DeclaredValue")
            Me.columnRequireDeliveryConfirmation = MyBase.Columns("RequireDeliveryConfirmation")
            Me.columnRequireSignatureConfirmation = MyBase.Columns("RequireSignatureConfirmation")
            Me.columnShipViaEndicia = MyBase.Columns("ShipViaEndicia")
            Me.columnShippingWeight = MyBase.Columns("ShippingWeight")
            Me.columnInsuranceTotal = MyBase.Columns("InsuranceTotal")
            Me.columnInsuranceID = MyBase.Columns("InsuranceID")
            Me.columnFeedBackRemindersCount = MyBase.Columns("FeedBackRemindersCount")
            Me.columnFeedBackRemindersLastSentOn = MyBase.Columns("FeedBackRemindersLastSentOn")
            Me.columnPaymentRemindersLastSentOn = MyBase.Columns("PaymentRemindersLastSentOn")
            Me.columnPaymentRemindersCount = MyBase.Columns("PaymentRemindersCount")
            Me.columnIsWholeSaleOrder = MyBase.Columns("IsWholeSaleOrder")
            Me.columnIsConfirmed = MyBase.Columns("IsConfirmed")
            Me.columnConfirmedBy = MyBase.Columns("ConfirmedBy")
            Me.columnConfirmedOn = MyBase.Columns("ConfirmedOn")
            Me.columnAllowCombineShipping = MyBase.Columns("AllowCombineShipping")
            Me.columnDropShipStatus = MyBase.Columns("DropShipStatus")
            Me.columnSalesRepId = MyBase.Columns("SalesRepId")
            Me.columnReadyToShip = MyBase.Columns("ReadyToShip")
            Me.columnReadyToProcess = MyBase.Columns("ReadyToProcess")
            Me.columnReferralURL = MyBase.Columns("ReferralURL")
            Me.columnHowHeard = MyBase.Columns("HowHeard")
            Me.columnParentOrderID = MyBase.Columns("ParentOrderID")
            Me.columneBaySellingManagerSalesRecordNumber = MyBase.Columns("eBaySellingManagerSalesRecordNumber")
            Me.columnIsGiftOrder = MyBase.Columns("IsGiftOrder")
            Me.columnShippingPhoneNumber = MyBase.Columns("ShippingPhoneNumber")
            Me.columnShippingZipCode = MyBase.Columns("ShippingZipCode")
            Me.columnImportSourceUniqueID = MyBase.Columns("ImportSourceUniqueID")
            Me.columnOrderSiteCode = MyBase.Columns("OrderSiteCode")
            Me.columnOrderCurrencyCode = MyBase.Columns("OrderCurrencyCode")
            Me.columnFBAShippingStatus = MyBase.Columns("FBAShippingStatus")
            Me.columnShippingSource = MyBase.Columns("ShippingSource")
            Me.columnAddressVerified = MyBase.Columns("AddressVerified")
            Me.columnAddressVerificationError = MyBase.Columns("AddressVerificationError")
            Me.columnAddressVerificationFailureCount = MyBase.Columns("AddressVerificationFailureCount")
            Me.columnShippingMethodRequested = MyBase.Columns("ShippingMethodRequested")
            Me.columnUniqueOrderSourceOrderID = MyBase.Columns("UniqueOrderSourceOrderID")
            Me.columnShippedBy = MyBase.Columns("ShippedBy")
        End Sub
        
    End Class
    
End Class
End Namespace
