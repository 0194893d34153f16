' Defines the schema and typed row handling for an order table nested in a DataSet. InitClass
' builds the table's 86 columns from nothing, setting each one's type, nullability and length
' limit, and InitVars points the same typed fields at columns that are already in the collection,
' looking each up by name. Rows are created only through NewRowFromBuilder, so every row the table
' returns, including the one from Newbvc_OrderRow, is a bvc_OrderRow, and GetRowType reports that
' same type. The four row-event overrides let the base DataTable raise its own events first and
' then raise each one again as a typed event that carries the bvc_OrderRow. The column fields are
' shared state, so InitClass or InitVars must have run before any code reads them.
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
        Inherits Global.System.Data.DataSet
        
        Partial Public Class bvc_OrderDataTable
            Inherits Global.System.Data.DataTable
            Implements Global.System.Collections.IEnumerable
            
            ''' <summary>
            ''' Points every typed column field at the column of the same name that is already in
            ''' MyBase.Columns, and creates or adds nothing. The string indexer of
            ''' DataColumnCollection returns Nothing for a name it cannot find, so a column missing
            ''' from the collection leaves its field set to Nothing instead of failing here, and any
            ''' later use of that field meets Nothing. The order of the assignments does not matter,
            ''' because each one is a separate lookup by name.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Friend Sub InitVars()
                ' ID is the key column that InitClass makes the primary key, so this lookup has to
                ' succeed for typed access to the key to work.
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
                ' Field names copy the column names exactly, including the lower-case b prefix, so
                ' a search for a column name also finds its field.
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
                ' Field names keep the lower-case letter that follows the word column whenever the
                ' column name starts with one.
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
                ' This is the last lookup. The names in this method must match those in InitClass
                ' one for one, or a column created there stays unbound or a field here stays
                ' Nothing.
                Me.columnPaymentRemindersCount = MyBase.Columns("PaymentRemindersCount")
            End Sub
            
            ''' <summary>
            ''' Builds the table's schema from nothing. Each column is created with its name, its
            ''' .NET type, no expression (Nothing) and MappingType.Element, which writes it as a
            ''' child element when the DataSet is serialized to XML, and is then added to
            ''' MyBase.Columns. The order of the Add calls sets each column's ordinal, so ID is
            ''' ordinal 0, and any access by position follows this order. The key rules and
            ''' per-column limits come only after every column exists, because the unique constraint
            ''' needs columnID to already be in the collection.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Private Sub InitClass()
                ' ID is an Integer, and its numbering, key and read-only rules are set near the
                ' end of this method, after every column has been added.
                Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnID)
                Me.columnCompletedOrderID = New Global.System.Data.DataColumn("CompletedOrderID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnCompletedOrderID)
                Me.columnUserID = New Global.System.Data.DataColumn("UserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnUserID)
                Me.columnUserName = New Global.System.Data.DataColumn("UserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnUserName)
                ' Money amounts such as SubTotal use Double, so they carry binary floating-point
                ' rounding. For example, 0.1 + 0.2 stored here does not compare equal to 0.3, so
                ' totals should be compared with a tolerance or rounded first.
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
                ' Date columns accept DBNull. Only ID, UserID, UserName, HandlingFee and
                ' ShippingStatus are made non-nullable below, so a date that is never set stays
                ' DBNull.
                Me.columnTimeOfOrder = New Global.System.Data.DataColumn("TimeOfOrder", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnTimeOfOrder)
                Me.columnStatusCode = New Global.System.Data.DataColumn("StatusCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnStatusCode)
                Me.columnPaymentStatus = New Global.System.Data.DataColumn("PaymentStatus", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnPaymentStatus)
                Me.columnAffiliateID = New Global.System.Data.DataColumn("AffiliateID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnAffiliateID)
                ' HandlingFee is the only Double column that rejects DBNull (see the AllowDBNull
                ' settings below), so a new row needs an explicit value here, even if that value
                ' is 0.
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
                ' ShippingStatus is an Integer code that must be present on every row, because it
                ' is one of the four non-key columns that reject DBNull.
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
                ' Boolean flag columns get no default value, so a new row holds DBNull in them,
                ' not False, until they are set, and code that reads them as True or False has to
                ' handle DBNull first.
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
                ' Integer counters such as this one also start as DBNull, not 0. Incrementing one
                ' on a fresh row therefore has to treat DBNull as the starting value.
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
                ' ShippingWeightTotalOz is an Integer, while ShippingWeight further down is a
                ' Double, so a weight of 10.5 fits only in ShippingWeight. Storing it in this
                ' column would lose the fraction.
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
                ' TaxRate is a Double, like the money columns, and shares their rounding
                ' behaviour.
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
                ' This is the last column added, so it takes ordinal 85, and the table's ordinals
                ' run from 0 to 85.
                Me.columnPaymentRemindersCount = New Global.System.Data.DataColumn("PaymentRemindersCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnPaymentRemindersCount)
                ' The third argument, True, marks Constraint1 as the primary key, so the table's
                ' PrimaryKey becomes {ID} and Rows.Find can look a row up by ID. Adding a row
                ' whose ID is already in the table throws a ConstraintException.
                Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
                ' Auto-increment fills ID for each new row, so a caller never has to supply it.
                Me.columnID.AutoIncrement = true
                ' A seed of -1 and a step of -1 number the rows created here -1, -2, -3 and so on,
                ' counting downward. If the IDs loaded into the table are positive, these
                ' temporary keys can never clash with them on Constraint1.
                Me.columnID.AutoIncrementSeed = -1
                ' Changing this step to +1 would make new IDs count upward from -1 through 0, 1,
                ' 2, and those values could then match IDs that are already loaded.
                Me.columnID.AutoIncrementStep = -1
                ' Auto-increment always supplies a value, so this non-null rule is met without any
                ' work from the caller. It only rejects an explicit DBNull.
                Me.columnID.AllowDBNull = false
                ' Changing ID on a row that is already in the table throws a ReadOnlyException,
                ' which keeps the key stable once Constraint1 is enforcing it.
                Me.columnID.ReadOnly = true
                ' Unique describes the same single-column rule that Constraint1 already enforces
                ' on ID.
                Me.columnID.Unique = true
                ' MaxLength applies only to string columns. Assigning a 51-character value to
                ' CompletedOrderID throws an ArgumentException instead of cutting the value short.
                Me.columnCompletedOrderID.MaxLength = 50
                ' UserID, UserName, HandlingFee and ShippingStatus have no default value. A row
                ' from Newbvc_OrderRow must therefore have all four assigned before it is added to
                ' Rows, or the add throws a NoNullAllowedException.
                Me.columnUserID.AllowDBNull = false
                ' UserName is the only string column that is both required and length-limited, so
                ' it must be set to a value of 100 characters or fewer before the row can be
                ' added.
                Me.columnUserName.AllowDBNull = false
                Me.columnUserName.MaxLength = 100
                Me.columnHandlingFee.AllowDBNull = false
                Me.columnDownloadKey.MaxLength = 50
                Me.columnSalt.MaxLength = 50
                ' 1073741823 is 2^30 − 1, the largest limit in this method, so Instructions,
                ' BillingAddress and ShippingAddress are effectively unlimited, unlike the columns
                ' capped at 50 or 100 characters.
                Me.columnInstructions.MaxLength = 1073741823
                Me.columnBillingAddress.MaxLength = 1073741823
                Me.columnShippingStatus.AllowDBNull = false
                ' OrderSourceOrderID and ShippingMethodSelected allow up to 100 characters, twice
                ' the 50 allowed for the other identifier-like strings.
                Me.columnOrderSourceOrderID.MaxLength = 100
                Me.columnShippingMethodSelected.MaxLength = 100
                Me.columnShippingAddress.MaxLength = 1073741823
                Me.columnShippingCarrier.MaxLength = 50
                Me.columnTrackingNumberProvided.MaxLength = 50
                Me.columnFeedBackID.MaxLength = 50
                ' StatusDetails falls between those limits at 4000 characters, so a longer text
                ' has to be shortened before it is assigned.
                Me.columnStatusDetails.MaxLength = 4000
                Me.columnGoogleOrderNumber.MaxLength = 50
                Me.columnCustomerIP.MaxLength = 50
                ' Extended properties are plain name and value metadata stored on the table.
                ' Nothing in this file reads them, and they play no part in validation.
                Me.ExtendedProperties.Add("Generator_TablePropName", "_bvc_Order")
                Me.ExtendedProperties.Add("Generator_UserTableName", "bvc_Order")
            End Sub
            
            ''' <summary>
            ''' Returns a new, detached row with this table's columns and an auto-incremented ID
            ''' already assigned. On a table that has produced no rows yet, the first ID is -1. The
            ''' row is not added to the table: the caller fills in the required columns and then
            ''' adds it to Rows, or simply drops it.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function Newbvc_OrderRow() As bvc_OrderRow
                ' NewRow builds the row through NewRowFromBuilder below, which is why this cast to
                ' bvc_OrderRow succeeds.
                Return CType(Me.NewRow,bvc_OrderRow)
            End Function
            
            ''' <summary>
            ''' This is the only place rows are constructed. The base DataTable calls it whenever it
            ''' needs a new row object, both for rows created by code and for rows loaded into the
            ''' table, so every row here is a bvc_OrderRow.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                ' The builder comes from the base DataTable and links the new row to this table's
                ' column storage, which is why rows cannot be made any other way.
                Return New bvc_OrderRow(builder)
            End Function
            
            ''' <summary>
            ''' Tells the base DataTable which row class this table holds. It must name the same
            ''' type that NewRowFromBuilder creates, or the two would disagree about the table's
            ''' rows.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(bvc_OrderRow)
            End Function
            
            ''' <summary>
            ''' Runs once a change to a row has been applied. It calls the base first, so ordinary
            ''' RowChanged subscribers run before typed ones, and then raises the same notification
            ''' again as bvc_OrderRowChanged, with the row already cast and the same DataRowAction.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                ' bvc_OrderRowChangedEvent is the hidden delegate field that Visual Basic creates
                ' for the bvc_OrderRowChanged event. Checking it first skips building the
                ' event-arguments object when no handler is attached.
                If (Not (Me.bvc_OrderRowChangedEvent) Is Nothing) Then
                    ' This cast cannot fail, because NewRowFromBuilder makes every row of this
                    ' table a bvc_OrderRow.
                    RaiseEvent bvc_OrderRowChanged(Me, New bvc_OrderRowChangeEvent(CType(e.Row,bvc_OrderRow), e.Action))
                End If
            End Sub
            
            ''' <summary>
            ''' Runs before a change is applied, so a handler sees the pending change. An exception
            ''' thrown by a handler propagates out of the operation that made the change.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                ' The same no-listener check as in OnRowChanged, applied to the typed changing
                ' event.
                If (Not (Me.bvc_OrderRowChangingEvent) Is Nothing) Then
                    RaiseEvent bvc_OrderRowChanging(Me, New bvc_OrderRowChangeEvent(CType(e.Row,bvc_OrderRow), e.Action))
                End If
            End Sub
            
            ''' <summary>
            ''' Runs after a delete. The row's state is then Deleted, so its Current values can no
            ''' longer be read, and handlers have to ask for the Original version instead.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                ' Only the typed deleted event is raised here. The base call above has already
                ' informed ordinary RowDeleted subscribers.
                If (Not (Me.bvc_OrderRowDeletedEvent) Is Nothing) Then
                    RaiseEvent bvc_OrderRowDeleted(Me, New bvc_OrderRowChangeEvent(CType(e.Row,bvc_OrderRow), e.Action))
                End If
            End Sub
            
            ''' <summary>
            ''' Runs before the row is marked as deleted. This is the last point at which handlers
            ''' can still read its Current values.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                If (Not (Me.bvc_OrderRowDeletingEvent) Is Nothing) Then
                    RaiseEvent bvc_OrderRowDeleting(Me, New bvc_OrderRowChangeEvent(CType(e.Row,bvc_OrderRow), e.Action))
                End If
            End Sub
            
            ''' <summary>
            ''' Takes the row out of the collection immediately instead of leaving it marked as
            ''' Deleted, so no pending delete remains for a later save. Calling Delete on the row is
            ''' the way that keeps one. Passing a row that is not in this table throws an
            ''' ArgumentException.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub Removebvc_OrderRow(ByVal row As bvc_OrderRow)
                ' Remove behaves like Delete followed by AcceptChanges, so the OnRowDeleting and
                ' OnRowDeleted overrides above also run for this row and raise their typed events.
                Me.Rows.Remove(row)
            End Sub
            
        End Class
        
    End Class
    
End Namespace
