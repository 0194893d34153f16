Imports ImageBridge
Namespace SCOrdersWebService
Partial Public Class bvc_Order
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OrderDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnCompletedOrderID = New Global.System.Data.DataColumn("CompletedOrderID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompletedOrderID)
            Me.columnUserID = New Global.System.Data.DataColumn("UserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserID)
            Me.columnUserName = New Global.System.Data.DataColumn("UserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.columnSubTotal = New Global.System.Data.DataColumn("SubTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubTotal)
            Me.columnTaxTotal = New Global.System.Data.DataColumn("TaxTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxTotal)
            Me.columnShippingTotal = New Global.System.Data.DataColumn("ShippingTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingTotal)
            Me.columnOrderDiscountsTotal = New Global.System.Data.DataColumn("OrderDiscountsTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDiscountsTotal)
            Me.columnShippingDiscountsTotal = New Global.System.Data.DataColumn("ShippingDiscountsTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingDiscountsTotal)
            Me.columnGrandTotal = New Global.System.Data.DataColumn("GrandTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrandTotal)
            Me.columnTimeOfOrder = New Global.System.Data.DataColumn("TimeOfOrder", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTimeOfOrder)
            Me.columnStatusCode = New Global.System.Data.DataColumn("StatusCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatusCode)
            Me.columnPaymentStatus = New Global.System.Data.DataColumn("PaymentStatus", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentStatus)
            Me.columnAffiliateID = New Global.System.Data.DataColumn("AffiliateID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAffiliateID)
            Me.columnHandlingFee = New Global.System.Data.DataColumn("HandlingFee", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHandlingFee)
            Me.columnDownloadKey = New Global.System.Data.DataColumn("DownloadKey", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDownloadKey)
            Me.columnLastUpdated = New Global.System.Data.DataColumn("LastUpdated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastUpdated)
            Me.columnSalt = New Global.System.Data.DataColumn("Salt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalt)
            Me.columnGiftWrapCharge = New Global.System.Data.DataColumn("GiftWrapCharge", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiftWrapCharge)
            Me.columnInstructions = New Global.System.Data.DataColumn("Instructions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInstructions)
            Me.columnBillingAddress = New Global.System.Data.DataColumn("BillingAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillingAddress)
            Me.columnShippingStatus = New Global.System.Data.DataColumn("ShippingStatus", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingStatus)
            Me.columnOrderSource = New Global.System.Data.DataColumn("OrderSource", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderSource)
            Me.columnOrderSourceOrderID = New Global.System.Data.DataColumn("OrderSourceOrderID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderSourceOrderID)
            Me.columnShippingMethodSelected = New Global.System.Data.DataColumn("ShippingMethodSelected", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingMethodSelected)
            Me.columnShippingServiceCost = New Global.System.Data.DataColumn("ShippingServiceCost", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingServiceCost)
            Me.columnShippingAddress = New Global.System.Data.DataColumn("ShippingAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingAddress)
            Me.columnbExported = New Global.System.Data.DataColumn("bExported", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbExported)
            Me.columnExportedToRMS = New Global.System.Data.DataColumn("ExportedToRMS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExportedToRMS)
            Me.columnPaymentDate = New Global.System.Data.DataColumn("PaymentDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentDate)
            Me.columnbRushOrder = New Global.System.Data.DataColumn("bRushOrder", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbRushOrder)
            Me.columnIseBayUpdatedForShipping = New Global.System.Data.DataColumn("IseBayUpdatedForShipping", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIseBayUpdatedForShipping)
            Me.columnIsShippingDelivered = New Global.System.Data.DataColumn("IsShippingDelivered", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsShippingDelivered)
            Me.columnIsFeedBackReceived = New Global.System.Data.DataColumn("IsFeedBackReceived", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsFeedBackReceived)
            Me.columnInvoicePrinted = New Global.System.Data.DataColumn("InvoicePrinted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePrinted)
            Me.columnShippingCarrier = New Global.System.Data.DataColumn("ShippingCarrier", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingCarrier)
            Me.columnCompanyID = New Global.System.Data.DataColumn("CompanyID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyID)
            Me.columnSrcUpdatedForShipping = New Global.System.Data.DataColumn("SrcUpdatedForShipping", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSrcUpdatedForShipping)
            Me.columnSrcUpdatedOnForShipping = New Global.System.Data.DataColumn("SrcUpdatedOnForShipping", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSrcUpdatedOnForShipping)
            Me.columnSrcMarkedAsPaid = New Global.System.Data.DataColumn("SrcMarkedAsPaid", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSrcMarkedAsPaid)
            Me.columnOrderConfirmationSentToBuyer = New Global.System.Data.DataColumn("OrderConfirmationSentToBuyer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderConfirmationSentToBuyer)
            Me.columnPaymentConfirmationSentToBuyer = New Global.System.Data.DataColumn("PaymentConfirmationSentToBuyer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentConfirmationSentToBuyer)
            Me.columnShippingConfirmationSentToBuyer = New Global.System.Data.DataColumn("ShippingConfirmationSentToBuyer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingConfirmationSentToBuyer)
            Me.columnTotalPaymentRemindersSent = New Global.System.Data.DataColumn("TotalPaymentRemindersSent", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalPaymentRemindersSent)
            Me.columnTrackingNumberProvided = New Global.System.Data.DataColumn("TrackingNumberProvided", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrackingNumberProvided)
            Me.columnOrderSourceOrderTotal = New Global.System.Data.DataColumn("OrderSourceOrderTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderSourceOrderTotal)
            Me.columnPackageSize = New Global.System.Data.DataColumn("PackageSize", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPackageSize)
            Me.columnFeedBackID = New Global.System.Data.DataColumn("FeedBackID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFeedBackID)
            Me.columnShippingWeightTotalOz = New Global.System.Data.DataColumn("ShippingWeightTotalOz", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingWeightTotalOz)
            Me.columnLockedForeBay = New Global.System.Data.DataColumn("LockedForeBay", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLockedForeBay)
            Me.columnFinalValueTotal = New Global.System.Data.DataColumn("FinalValueTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinalValueTotal)
            Me.columnPostingFeeTotal = New Global.System.Data.DataColumn("PostingFeeTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostingFeeTotal)
            Me.columnPaypalFeeTotal = New Global.System.Data.DataColumn("PaypalFeeTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaypalFeeTotal)
            Me.columnLockForBundlItems = New Global.System.Data.DataColumn("LockForBundlItems", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLockForBundlItems)
            Me.columnShippingLocationID = New Global.System.Data.DataColumn("ShippingLocationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingLocationID)
            Me.columnInventoryAdjusted = New Global.System.Data.DataColumn("InventoryAdjusted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInventoryAdjusted)
            Me.columnStationID = New Global.System.Data.DataColumn("StationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStationID)
            Me.columneBayCheckoutStatus = New Global.System.Data.DataColumn("eBayCheckoutStatus", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneBayCheckoutStatus)
            Me.columneBayPaymentStatus = New Global.System.Data.DataColumn("eBayPaymentStatus", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneBayPaymentStatus)
            Me.columnMarkettingSourceID = New Global.System.Data.DataColumn("MarkettingSourceID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarkettingSourceID)
            Me.columnCustomerServiceStatus = New Global.System.Data.DataColumn("CustomerServiceStatus", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerServiceStatus)
            Me.columnStatusDetails = New Global.System.Data.DataColumn("StatusDetails", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatusDetails)
            Me.columnInvoicePreprintedDate = New Global.System.Data.DataColumn("InvoicePreprintedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePreprintedDate)
            Me.columnInvoicePrintedDate = New Global.System.Data.DataColumn("InvoicePrintedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoicePrintedDate)
            Me.columnGoogleOrderNumber = New Global.System.Data.DataColumn("GoogleOrderNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGoogleOrderNumber)
            Me.columnSiteCode = New Global.System.Data.DataColumn("SiteCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteCode)
            Me.columnIsInDispute = New Global.System.Data.DataColumn("IsInDispute", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsInDispute)
            Me.columnDisputeStartedOn = New Global.System.Data.DataColumn("DisputeStartedOn", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisputeStartedOn)
            Me.columnSrcMarkedAsPaidErrCount = New Global.System.Data.DataColumn("SrcMarkedAsPaidErrCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSrcMarkedAsPaidErrCount)
            Me.columnSrcUpdatedForShippingErrCount = New Global.System.Data.DataColumn("SrcUpdatedForShippingErrCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSrcUpdatedForShippingErrCount)
            Me.columnTaxRate = New Global.System.Data.DataColumn("TaxRate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxRate)
            Me.columnCustomerServiceStatusDate = New Global.System.Data.DataColumn("CustomerServiceStatusDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerServiceStatusDate)
            Me.columnBackOrderNotifiedByEmail = New Global.System.Data.DataColumn("BackOrderNotifiedByEmail", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBackOrderNotifiedByEmail)
            Me.columnBackOrderNotifiedByPhone = New Global.System.Data.DataColumn("BackOrderNotifiedByPhone", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBackOrderNotifiedByPhone)
            Me.columnCustomerIP = New Global.System.Data.DataColumn("CustomerIP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerIP)
            Me.columnDeclaredValue = New Global.System.Data.DataColumn("DeclaredValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeclaredValue)
            Me.columnRequireDeliveryConfirmation = New Global.System.Data.DataColumn("RequireDeliveryConfirmation", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRequireDeliveryConfirmation)
            Me.columnRequireSignatureConfirmation = New Global.System.Data.DataColumn("RequireSignatureConfirmation", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRequireSignatureConfirmation)
            Me.columnShipViaEndicia = New Global.System.Data.DataColumn("ShipViaEndicia", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipViaEndicia)
            Me.columnShippingWeight = New Global.System.Data.DataColumn("ShippingWeight", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingWeight)
            Me.columnInsuranceTotal = New Global.System.Data.DataColumn("InsuranceTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsuranceTotal)
            Me.columnInsuranceID = New Global.System.Data.DataColumn("InsuranceID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsuranceID)
            Me.columnFeedBackRemindersCount = New Global.System.Data.DataColumn("FeedBackRemindersCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFeedBackRemindersCount)
            Me.columnFeedBackRemindersLastSentOn = New Global.System.Data.DataColumn("FeedBackRemindersLastSentOn", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFeedBackRemindersLastSentOn)
            Me.columnPaymentRemindersLastSentOn = New Global.System.Data.DataColumn("PaymentRemindersLastSentOn", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentRemindersLastSentOn)
            Me.columnPaymentRemindersCount = New Global.System.Data.DataColumn("PaymentRemindersCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentRemindersCount)
            Me.columnIsWholeSaleOrder = New Global.System.Data.DataColumn("IsWholeSaleOrder", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsWholeSaleOrder)
            Me.columnIsConfirmed = New Global.System.Data.DataColumn("IsConfirmed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsConfirmed)
            Me.columnConfirmedBy = New Global.System.Data.DataColumn("ConfirmedBy", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfirmedBy)
            Me.columnConfirmedOn = New Global.System.Data.DataColumn("ConfirmedOn", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfirmedOn)
            Me.columnAllowCombineShipping = New Global.System.Data.DataColumn("AllowCombineShipping", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAllowCombineShipping)
            Me.columnDropShipStatus = New Global.System.Data.DataColumn("DropShipStatus", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDropShipStatus)
            Me.columnSalesRepId = New Global.System.Data.DataColumn("SalesRepId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesRepId)
            Me.columnReadyToShip = New Global.System.Data.DataColumn("ReadyToShip", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReadyToShip)
            Me.columnReadyToProcess = New Global.System.Data.DataColumn("ReadyToProcess", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReadyToProcess)
            Me.columnReferralURL = New Global.System.Data.DataColumn("ReferralURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReferralURL)
            Me.columnHowHeard = New Global.System.Data.DataColumn("HowHeard", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHowHeard)
            Me.columnParentOrderID = New Global.System.Data.DataColumn("ParentOrderID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentOrderID)
            Me.columneBaySellingManagerSalesRecordNumber = New Global.System.Data.DataColumn("eBaySellingManagerSalesRecordNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneBaySellingManagerSalesRecordNumber)
            Me.columnIsGiftOrder = New Global.System.Data.DataColumn("IsGiftOrder", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsGiftOrder)
            Me.columnShippingPhoneNumber = New Global.System.Data.DataColumn("ShippingPhoneNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingPhoneNumber)
            Me.columnShippingZipCode = New Global.System.Data.DataColumn("ShippingZipCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingZipCode)
            Me.columnImportSourceUniqueID = New Global.System.Data.DataColumn("ImportSourceUniqueID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImportSourceUniqueID)
            Me.columnOrderSiteCode = New Global.System.Data.DataColumn("OrderSiteCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderSiteCode)
            Me.columnOrderCurrencyCode = New Global.System.Data.DataColumn("OrderCurrencyCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderCurrencyCode)
            Me.columnFBAShippingStatus = New Global.System.Data.DataColumn("FBAShippingStatus", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBAShippingStatus)
            Me.columnShippingSource = New Global.System.Data.DataColumn("ShippingSource", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingSource)
            Me.columnAddressVerified = New Global.System.Data.DataColumn("AddressVerified", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressVerified)
            Me.columnAddressVerificationError = New Global.System.Data.DataColumn("AddressVerificationError", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressVerificationError)
            Me.columnAddressVerificationFailureCount = New Global.System.Data.DataColumn("AddressVerificationFailureCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressVerificationFailureCount)
            Me.columnShippingMethodRequested = New Global.System.Data.DataColumn("ShippingMethodRequested", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippingMethodRequested)
            Me.columnUniqueOrderSourceOrderID = New Global.System.Data.DataColumn("UniqueOrderSourceOrderID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUniqueOrderSourceOrderID)
            Me.columnShippedBy = New Global.System.Data.DataColumn("ShippedBy", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShippedBy)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnCompletedOrderID.MaxLength = 50
            Me.columnUserID.AllowDBNull = false
            Me.columnUserName.AllowDBNull = false
            Me.columnUserName.MaxLength = 100
            Me.columnHandlingFee.AllowDBNull = false
            Me.columnDownloadKey.MaxLength = 50
            Me.columnSalt.MaxLength = 50
            Me.columnInstructions.MaxLength = 1073741823
            Me.columnBillingAddress.MaxLength = 1073741823
            Me.columnShippingStatus.AllowDBNull = false
            Me.columnOrderSourceOrderID.MaxLength = 100
            Me.columnShippingMethodSelected.MaxLength = 100
            Me.columnShippingAddress.MaxLength = 1073741823
            Me.columnShippingCarrier.MaxLength = 50
            Me.columnTrackingNumberProvided.MaxLength = 50
            Me.columnFeedBackID.MaxLength = 50
            Me.columnStatusDetails.MaxLength = 4000
            Me.columnGoogleOrderNumber.MaxLength = 50
            Me.columnCustomerIP.MaxLength = 50
            Me.columnReferralURL.MaxLength = 150
            Me.columneBaySellingManagerSalesRecordNumber.MaxLength = 50
            Me.columnShippingPhoneNumber.MaxLength = 50
            Me.columnShippingZipCode.MaxLength = 50
            Me.columnImportSourceUniqueID.MaxLength = 50
            Me.columnAddressVerificationError.MaxLength = 500
            Me.columnShippingMethodRequested.MaxLength = 50
            Me.columnUniqueOrderSourceOrderID.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewOrderRow() As OrderRow
            Return CType(Me.NewRow,OrderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OrderRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(OrderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent OrderRowChanged(Me, New OrderRowChangeEvent(CType(e.Row,OrderRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent OrderRowChanging(Me, New OrderRowChangeEvent(CType(e.Row,OrderRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent OrderRowDeleted(Me, New OrderRowChangeEvent(CType(e.Row,OrderRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent OrderRowDeleting(Me, New OrderRowChangeEvent(CType(e.Row,OrderRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveOrderRow(ByVal row As OrderRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As bvc_Order = New bvc_Order()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "OrderDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class bvc_OrderRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablebvc_Order = CType(Me.Table,bvc_OrderDataTable)
        End Sub
        
    End Class
    
End Class
End Namespace
