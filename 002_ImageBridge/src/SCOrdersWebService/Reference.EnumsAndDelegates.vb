' Declares the enumerations and event-handler delegates that the client in this namespace uses
' when exchanging order, address, product and settings data as XML. Each enum carries an
' XmlTypeAttribute that places it in one schema namespace, and XmlSerializer reads and writes a
' member by its identifier. The integer values therefore matter only inside .NET code, in stored
' numbers, and when values are cast between look-alike enums. Each delegate has the (sender, e)
' event shape and hands back either an operation-specific args type or the plain
' AsyncCompletedEventArgs. Because Option Strict is Off, an Integer can be assigned to any of
' these enums without CType, so an out-of-range number compiles and fails only when it is
' serialized.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SCOrdersWebService
    
    ''' <summary>
    ''' AddressClassification and AddressClassificationType share the names for 1 and 2, but they
    ''' sit in different XML namespaces and are separate types. Casting
    ''' AddressClassificationType.Other (3) to this enum gives a value with no member, and
    ''' XmlSerializer raises InvalidOperationException when asked to write it. A cast between the
    ''' two is faithful only for 1 and 2, because 0 changes meaning from None to Unknown.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum AddressClassification
        
        ''' <summary>
        ''' Unknown is 0, the value any field of this type holds until it is assigned, so an address
        ''' that was never classified reads as Unknown.
        ''' </summary>
        Unknown = 0
        
        Residential = 1
        
        Commercial = 2
    End Enum
    
    ''' <summary>
    ''' The XML text for a member is its identifier, such as Commercial, not its number. Renaming a
    ''' member changes what the other side must accept, while renumbering changes only casts and
    ''' stored integers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bvsoftware.com/bvc2004/schemas/2004/05/17/Contacts/Address")>  _
    Public Enum AddressClassificationType
        
        None = 0
        
        Residential = 1
        
        Commercial = 2
        
        Other = 3
    End Enum
    
    ''' <summary>
    ''' Values run from 0 to 10 with no gaps, and LocalSite (0) is what an unassigned source reads
    ''' as. A name that arrives in a response with no matching member here makes XmlSerializer throw
    ''' InvalidOperationException during deserialization, so new sources need a member on both
    ''' sides.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bvsoftware.com/bvc2004/schemas/2004/05/17/Contacts/Address")>  _
    Public Enum AddressSource
        
        LocalSite = 0
        
        eBay = 1
        
        Paypal = 2
        
        Yahoo = 3
        
        Amazon = 4
        
        Buy_Com = 5
        
        NewEgg = 6
        
        Magento = 7
        
        Sears = 8
        
        CWA = 9
        
        Shopify = 10
    End Enum
    
    ''' <summary>
    ''' Unknown (0) and None (1) are distinct members. A field that was never assigned holds
    ''' Unknown, so a test for None does not match a default-constructed value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bvsoftware.com/bvc2004/schemas/2004/05/17/Contacts/Address")>  _
    Public Enum AddressStatus
        
        Unknown = 0
        
        None = 1
        
        Confirmed = 2
        
        UnConfirmed = 3
    End Enum
    
    ''' <summary>
    ''' NotVerified is 0 and is therefore the value of any unset field. The underscores in
    ''' User_Input_Required are part of the identifier, so they are written verbatim in the XML
    ''' text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bvsoftware.com/bvc2004/schemas/2004/05/17/Orders/Order")>  _
    Public Enum AddressVerifiedStatusType
        
        NotVerified = 0
        
        Failure = 1
        
        User_Input_Required = 2
        
        Override = 3
        
        Validated = 4
    End Enum
    
    ''' <summary>
    ''' CaseLabelA through CaseLabelD occupy 2 to 5, so a check such as value &gt;= 2 And value
    ''' &lt;= 5 selects exactly the case-label members. 1 is the single unit label, and 0 (None) is
    ''' what an unset field holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum AmazonLabelFormatType
        
        None = 0
        
        UnitLabel = 1
        
        CaseLabelA = 2
        
        CaseLabelB = 3
        
        CaseLabelC = 4
        
        CaseLabelD = 5
    End Enum
    
    ''' <summary>
    ''' None (0) is the default, and the three named conditions take 1 to 3. A cast of any other
    ''' Integer compiles under Option Strict Off but has no name to serialize.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum AmazonRepricingConditionType
        
        None = 0
        
        Lowest_Price = 1
        
        Lowest_For_Same_Condition = 2
        
        Lowest_For_Same_Sub_Condition = 3
    End Enum
    
    ''' <summary>
    ''' Only two members exist, and Fixed_Price is 0. An unassigned adjustment type therefore reads
    ''' as Fixed_Price, not as "not chosen", and a cast of 2 has no member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum AmazonRepricingPriceAdjustmentType
        
        Fixed_Price = 0
        
        Percent = 1
    End Enum
    
    ''' <summary>
    ''' Numeric order does not rank condition. [New] is 10, after Refurbished (9) and the
    ''' collectible grades (5 to 8), and New_Open_Box (12) and New_Oem (13) follow Club (11).
    ''' Compare against specific members rather than with &lt; or &gt;.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum Amazon_ProductConditionCodeType
        
        Unknown = 0
        
        Used_Like_New = 1
        
        Used_Very_Good = 2
        
        Used_Good = 3
        
        Used_Acceptable = 4
        
        Collectible_Like_New = 5
        
        Collectible_Very_Good = 6
        
        Collectible_Good = 7
        
        Collectible_Acceptable = 8
        
        Refurbished = 9
        
        ''' <summary>
        ''' The brackets only escape the Visual Basic keyword and are not part of the identifier, so
        ''' XmlSerializer writes and expects the text New.
        ''' </summary>
        [New] = 10
        
        Club = 11
        
        New_Open_Box = 12
        
        New_Oem = 13
    End Enum
    
    ''' <summary>
    ''' Values rise by one in declaration order from None (0) to 190, giving 191 members. The
    ''' prefixes WinService_ and WebService_ are just part of each identifier, and the full
    ''' identifier is the XML text. Stored integers depend on every existing number staying put, so
    ''' a new member belongs after the last one with the next value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bvsoftware.com/bvc2004/schemas/2004/05/17/Orders/OrderPayment")>  _
    Public Enum ApplicationType
        
        None = 0
        
        PaypalIPN = 1
        
        EBayNotification = 2
        
        CoreWebAdmin = 3
        
        CoreReports = 4
        
        BRSProductService = 5
        
        WebService_OrderCreationService = 6
        
        WebService_SilverSpeckServices = 7
        
        eBayOrderDownloadDesktop = 8
        
        PaymentPortal = 9
        
        TempActions = 10
        
        WinService_YahooOrders = 11
        
        WinService_Sears = 12
        
        WinService_ProductGroupAuction = 13
        
        WinService_PaypalTransDownload = 14
        
        WinService_OverStock = 15
        
        WinService_OrderAutoConfirm = 16
        
        WinService_OrderAddressVerify = 17
        
        WinService_NewEgg = 18
        
        WinService_NewEggDotCom = 19
        
        WinService_Magento = 20
        
        WinService_InventoryQtyMonitor = 21
        
        WinService_GoogleOrder = 22
        
        WinService_FreeShipImageValidator = 23
        
        WinService_eBayWebserviceDiag = 24
        
        WinService_eBayTrackActiveListing = 25
        
        WinService_eBayProductListingUpdate = 26
        
        WinService_eBayProductListing = 27
        
        WinService_eBayProductListingBackup = 28
        
        WinService_eBayProductCreation = 29
        
        WinService_eBayOrderService = 30
        
        WinService_eBayOrderDispute = 31
        
        WinService_eBayListingVerification = 32
        
        WinService_eBayListingQtyUpdate = 33
        
        WinService_eBayListingUpdate = 34
        
        WinService_eBayFeedBack = 35
        
        WinService_eBayCocktailCampaign = 36
        
        WinService_eBayCocktailAdjustment = 37
        
        WinService_DataArchiveservice = 38
        
        WinService_Cart32 = 39
        
        WinService_BuyDotCom = 40
        
        WinService_BRSOrderEmail = 41
        
        WinService_BRSOrderCleanUp = 42
        
        WinService_AmazonUnshippedOrders = 43
        
        WinService_AmazonSettlementReport = 44
        
        WinService_AmazonRepricingRawData = 45
        
        WinService_AmazonOrder = 46
        
        WinService_AmazonInventory = 47
        
        WinService_AmazonFBAInventory = 48
        
        WinService_AmazonFBAFulfillment = 49
        
        WinService_AmazonDocUploadMonitor = 50
        
        WinService_AmazonDetailedActiveListing = 51
        
        ''' <summary>
        ''' WebService_SCService (52) is unrelated to any similarly named WinService_ member. Each
        ''' distinct identifier is its own XML value, and a numeric cast picks a member purely by
        ''' number.
        ''' </summary>
        WebService_SCService = 52
        
        WinService_LinkShareServices = 53
        
        WinService_QueuedJobServices = 54
        
        WinService_AmazonReportsService = 55
        
        WinService_eBayOrderCleanup = 56
        
        WinService_eBaySettlementData = 57
        
        WinService_OrderExportServices = 58
        
        WinService_ShipViaPartner = 59
        
        WinService_AmazonFBAInventoryReports = 60
        
        WebService_PurchaseOrderServices = 61
        
        WinService_MagentoInventoryServices = 62
        
        WinServiec_ChannelMaxFeedServices = 63
        
        WinService_MagentoOrders = 64
        
        WinService_CardProber = 65
        
        WinService_PriceFallExportServices = 66
        
        WinService_NetworkSolutionServices = 67
        
        WinService_RebatePostingServices = 68
        
        WinService_TaskScheduleServices = 69
        
        WinService_Wayfair = 70
        
        WinService_FBAInboundShipments = 71
        
        WinService_eBayDataUpdate = 72
        
        WinService_eBayBiddings = 73
        
        WinService_ListingQtyReduction = 74
        
        WinService_OrdersViaFTP = 75
        
        WinService_OrdersViaEmail = 76
        
        WinService_AmazonShippingTemplateUpdate = 77
        
        WinService_AmazonUnShippedOrderService = 78
        
        WinService_KitCostCalculateService = 79
        
        WinService_iSOUPdateService = 80
        
        WinService_AutomatedProductPublishing = 81
        
        WinService_UnbeatableSaleServices = 82
        
        WinService_BonanzaServices = 83
        
        WinService_VendorCentral = 84
        
        WinService_InventoryReCalcService = 85
        
        WinService_Hayneedle = 86
        
        WinService_OrderReportsDataService = 87
        
        WinService_SmartBargainServices = 88
        
        WinService_ResendOrderTrackingServices = 89
        
        WinService_uBid = 90
        
        WinService_ATGStores = 91
        
        WebService_OneSDServices = 92
        
        ''' <summary>
        ''' WebService_InnoTrac (93) and WinService_Innotrac (100) are separate members.
        ''' XmlSerializer matches enum text case-sensitively, so "InnoTrac" and "Innotrac" cannot
        ''' stand in for each other.
        ''' </summary>
        WebService_InnoTrac = 93
        
        WinService_BestBuy = 94
        
        WinService_Kohls = 95
        
        WinService_AmazonInvUpdateByPendingOrders = 96
        
        WinService_Staples = 97
        
        WinService_OneStopPlus = 98
        
        WinService_Meijer = 99
        
        WinService_Innotrac = 100
        
        WinService_Wallmart = 101
        
        WinService_WSOrderCreationService = 102
        
        WinService_HSNServices = 103
        
        WinService_ProductInventoryMovement = 104
        
        WebService_HKGServices = 105
        
        WinService_KMartServices = 106
        
        WinService_NewEggdotComBusiness = 107
        
        WebService_ClientStats = 108
        
        WinService_WishServices = 109
        
        WinService_SPRich = 110
        
        WinService_FingerHut = 111
        
        WinService_GroupOn = 112
        
        WinService_WallmartInventory = 113
        
        WinService_OrderPnL = 114
        
        WinService_WallmartCA = 115
        
        WinService_Etsy = 116
        
        WinService_ShopHQServices = 117
        
        WinService_PriceMinister = 118
        
        WinService_InventorySnapshot = 119
        
        WinService_eBayPromotions = 120
        
        WinService_ProductInventoryCalcuateService = 121
        
        WinService_OverStockOrder = 122
        
        WinService_BackOrderReCalc = 123
        
        WinService_ProductQtySoldReCalc = 124
        
        WinService_SettlementDataProcessing = 125
        
        WinService_DrugStores = 126
        
        WinService_SearsVendor = 127
        
        WinService_ElevenMain = 128
        
        WinService_JETOrders = 129
        
        WinService_JETInventoryServices = 130
        
        WinService_NoMoreRackServices = 131
        
        WinService_MercadoLibre = 132
        
        WinService_InventoryAgingPandL = 133
        
        WinService_Tanga = 134
        
        WinService_Target = 135
        
        WinService_OrderShipTrack = 136
        
        WinService_GrouponMarketplace = 137
        
        WinService_TaxJarServices = 138
        
        WinService_AmazonSalesRankService = 139
        
        WinService_NetworkSolutionServicesInv = 140
        
        WinService_EbayPendingOrderServices = 141
        
        WinService_OrderTransactionPnL = 142
        
        WinService_ProductInventoryCalcForFeedService = 143
        
        WinService_KitInventoryCalc = 144
        
        WinService_ReverbServices = 145
        
        WinService_OperationManagement = 146
        
        WinService_OrderTransactions = 147
        
        WinService_SuggestedShipMethodService = 148
        
        WinService_BedBathAndBeyond = 149
        
        WinService_WallmartAPI = 150
        
        WinService_DSW = 151
        
        WinService_SkuStackServices = 152
        
        WinService_JETReportingServices = 153
        
        WebService_DealerServices = 154
        
        WinService_DropShipCentralServices = 155
        
        WinService_AmazonSQSProcessor = 156
        
        WinService_BestBuyDS = 157
        
        ''' <summary>
        ''' WebService_ShipViaPartner (158) is distinct from WinService_ShipViaPartner (59). Code
        ''' that switches on one prefix does not catch the other.
        ''' </summary>
        WebService_ShipViaPartner = 158
        
        WinService_Sonsi = 159
        
        WinService_EmptyOrderDelete = 160
        
        WinService_LightspeedPOSServices = 161
        
        WinService_TopHatter = 162
        
        WinService_HomeDepot = 163
        
        WinService_Houzz = 164
        
        WinService_MassGenie = 165
        
        WinService_CHSettings = 166
        
        WinService_Cdiscount = 167
        
        WebService_EmailsLog = 168
        
        WinService_GrouponGateway = 169
        
        WinService_AmazonPricesUpate = 170
        
        WinService_SettlementReportingService = 171
        
        WinService_FBAReconciliationDataService = 172
        
        WinService_PriceFallExportInventoryServices = 173
        
        ''' <summary>
        ''' Skustack, WayToPay and RestAPI carry no prefix. Nothing in this enum depends on a
        ''' prefix, so these serialize under their bare identifiers.
        ''' </summary>
        Skustack = 174
        
        WayToPay = 175
        
        WinService_PurgePersonalIdentityInfo = 176
        
        WinService_TargetPlus = 177
        
        RestAPI = 178
        
        WinService_AmazonAdvertisingAPIService = 179
        
        WinService_WallmartAPI_WFS = 180
        
        WinService_WalmartAPI_WFSInv = 181
        
        WinService_ProductPendingOrderInventoryRevisionQueue = 182
        
        WinService_AmazonStoreServices = 183
        
        WinService_RuleEngineService = 184
        
        WinService_AmazonOutboundReportingServices = 185
        
        WinService_OpportunityServices = 186
        
        WinService_HayneedleInventoryServices = 187
        
        WinService_BackmarketServices = 188
        
        WinService_UserNotificationsCreationService = 189
        
        WinService_SettlementReconciliationService = 190
    End Enum
    
    ''' <summary>
    ''' There is no FlagsAttribute, so each value must be exactly one member. ZeroOrPartialAssembled
    ''' is its own member at 3, even though ZeroAssembled Or PartialAssembled (1 Or 2) also equals
    ''' 3. A combination such as ZeroAssembled Or FullyAssembled (1 Or 4 = 5) has no member, and
    ''' XmlSerializer will not write it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum AssembledFilter
        
        ALL = 0
        
        ZeroAssembled = 1
        
        PartialAssembled = 2
        
        ZeroOrPartialAssembled = 3
        
        FullyAssembled = 4
    End Enum
    
    ''' <summary>
    ''' A handler attached with AddHandler must match this exact signature. Sender is whatever
    ''' object raises the event, and e is the args type paired by name with this operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub AssignParentSkuToShadowSkuCompletedEventHandler(ByVal sender As Object, ByVal e As AssignParentSkuToShadowSkuCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub AsynchronousTestCompletedEventHandler(ByVal sender As Object, ByVal e As AsynchronousTestCompletedEventArgs)
    
    ''' <summary>
    ''' Authenticate, Authenticate_And_GetWarehouses and Authenticate_Skustack each have their own
    ''' args type. A handler written for one cannot be attached to another's event without changing
    ''' its second parameter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub AuthenticateCompletedEventHandler(ByVal sender As Object, ByVal e As AuthenticateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Authenticate_And_GetWarehousesCompletedEventHandler(ByVal sender As Object, ByVal e As Authenticate_And_GetWarehousesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Authenticate_SkustackCompletedEventHandler(ByVal sender As Object, ByVal e As Authenticate_SkustackCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub AutoPick_ForCrossDockCompletedEventHandler(ByVal sender As Object, ByVal e As AutoPick_ForCrossDockCompletedEventArgs)
    
    ''' <summary>
    ''' None (0) is the default. The three price-reveal members take 1 to 3 in declaration order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum BDC_MAPTypeType
        
        None = 0
        
        Click_For_Price = 1
        
        Cart_For_Price = 2
        
        Check_Out_For_Price = 3
    End Enum
    
    ''' <summary>
    ''' BackOrderAction1 declares the same names with the same numbers. A member added or renumbered
    ''' here without the same change there breaks the numeric correspondence between the two enums.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum BackOrderAction
        
        NotSelected = 0
        
        CancelOrder = 1
        
        SwitchProduct = 2
        
        InventoryDelay = 3
        
        NoAction = 4
        
        UnknownETA = 5
        
        LookForProduct = 6
    End Enum
    
    ''' <summary>
    ''' The suffix 1 exists only because a second schema type is also named BackOrderAction, in the
    ''' api.evnolia.com namespace. TypeName keeps the XML name BackOrderAction for this
    ''' OrderItem-namespace type. A numeric conversion maps each member to its namesake in
    ''' BackOrderAction, for example 3 to InventoryDelay in both. The type a field uses still
    ''' decides which namespace its value belongs to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="BackOrderAction", [Namespace]:="http://www.bvsoftware.com/bvc2004/schemas/2004/05/17/Orders/OrderItem")>  _
    Public Enum BackOrderAction1
        
        NotSelected = 0
        
        CancelOrder = 1
        
        SwitchProduct = 2
        
        InventoryDelay = 3
        
        NoAction = 4
        
        UnknownETA = 5
        
        LookForProduct = 6
    End Enum
    
    ''' <summary>
    ''' None (0) is the default, Partial_BackOrder is 1 and Full_BackOrder is 2. An order never
    ''' evaluated for back orders is therefore indistinguishable from one evaluated as having none.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bvsoftware.com/bvc2004/schemas/2004/05/17/Orders/Order")>  _
    Public Enum BackOrderStatusType
        
        None = 0
        
        Partial_BackOrder = 1
        
        Full_BackOrder = 2
    End Enum
    
    ''' <summary>
    ''' Values run from 0 to 10, but they are not a ranking. NewItem (8), Restricted (9) and
    ''' SpecialOrder (10) follow WorstSeller (7), so a test such as value &gt; GoodSeller does not
    ''' mean "sells worse".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum BestSellerStatusType
        
        None = 0
        
        BestSeller = 1
        
        GoodSeller = 2
        
        OkSeller = 3
        
        Discontinuing = 4
        
        Discontined = 5
        
        BadSeller = 6
        
        WorstSeller = 7
        
        NewItem = 8
        
        Restricted = 9
        
        SpecialOrder = 10
    End Enum
    
    ''' <summary>
    ''' The five Brands_ delegates each take their own args type named after the operation. Swapping
    ''' a handler between them means changing its second parameter type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Brands_CreateNewCompletedEventHandler(ByVal sender As Object, ByVal e As Brands_CreateNewCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Brands_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As Brands_DeleteCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Brands_GetByIDCompletedEventHandler(ByVal sender As Object, ByVal e As Brands_GetByIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Brands_GetByNameCompletedEventHandler(ByVal sender As Object, ByVal e As Brands_GetByNameCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub Brands_ListALLCompletedEventHandler(ByVal sender As Object, ByVal e As Brands_ListALLCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub BuildPalletCompletedEventHandler(ByVal sender As Object, ByVal e As BuildPalletCompletedEventArgs)
    
    ''' <summary>
    ''' With plain AsyncCompletedEventArgs, the handler receives only Error, Cancelled and
    ''' UserState, and there is no result value to read. Error is non-null when the call failed.
    ''' UserState is the object supplied when the call was started, which lets one handler tell
    ''' concurrent calls apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub BulkUpdateCleanUpCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub BulkUpdateFieldsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub BulkUpdateFieldsExtendedSmartCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub BulkUpdateFieldsKitsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub BulkUpdateFieldsKitsQueueCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub BulkUpdateFieldsQueueSmartCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Unlike the neighbouring BulkUpdateFields delegates, which take AsyncCompletedEventArgs, this
    ''' one takes its own args type. A handler written for BulkUpdateFieldsQueueSmart does not fit
    ''' this event unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub BulkUpdateFieldsQueueSmartWithJobIDCompletedEventHandler(ByVal sender As Object, ByVal e As BulkUpdateFieldsQueueSmartWithJobIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub BulkUpdateFieldsShadowsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub BulkUpdateFieldsShadowsQueueCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' The three BulkUpdate_ delegates that follow each use an operation-specific args type rather
    ''' than AsyncCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub BulkUpdate_DownloadFileCompletedEventHandler(ByVal sender As Object, ByVal e As BulkUpdate_DownloadFileCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub BulkUpdate_GetLogDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As BulkUpdate_GetLogDetailsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub BulkUpdate_GetLogsCompletedEventHandler(ByVal sender As Object, ByVal e As BulkUpdate_GetLogsCompletedEventArgs)
    
    ''' <summary>
    ''' This enum lives in the catalog product-type schema namespace. None (0) is what an unset
    ''' template reads as, and the four templates take 1 to 4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bvsoftware.com/bvc2004/schemas/2004/05/17/Catalog/ProductType")>  _
    Public Enum BuyDotComTemplateTypeType
        
        None = 0
        
        Watch = 1
        
        Bracelets = 2
        
        Pendants = 3
        
        Earrings = 4
    End Enum
    
    ''' <summary>
    ''' There is no None member, and UPS is 0. An unassigned carrier field therefore reads and
    ''' serializes as UPS, so this value alone cannot distinguish "not chosen" from UPS.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum CarrierCodesType
        
        UPS = 0
        
        ELS = 1
        
        FedEx = 2
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub CheckForKitParentLotNumberAndDisassembleCompletedEventHandler(ByVal sender As Object, ByVal e As CheckForKitParentLotNumberAndDisassembleCompletedEventArgs)
    
    ''' <summary>
    ''' This enum belongs to a urn namespace, not an http one. CheckoutComplete is 0, so an
    ''' unassigned field reports a completed checkout; code that must know whether the status was
    ''' actually received needs another signal.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:ebay:apis:eBLBaseComponents")>  _
    Public Enum CheckoutStatusCodeType
        
        CheckoutComplete = 0
        
        CheckoutIncomplete = 1
        
        BuyerRequestsTotal = 2
        
        SellerResponded = 3
        
        CustomCode = 4
    End Enum
    
    ''' <summary>
    ''' ClearCache and ClearCacheSkustack take their own args types, while ClearCacheFull, just
    ''' below, takes plain AsyncCompletedEventArgs and so gives its handler no result to read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub ClearCacheCompletedEventHandler(ByVal sender As Object, ByVal e As ClearCacheCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub ClearCacheFullCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub ClearCacheSkustackCompletedEventHandler(ByVal sender As Object, ByVal e As ClearCacheSkustackCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub ClientSettings_EnableWarehouseBinsCompletedEventHandler(ByVal sender As Object, ByVal e As ClientSettings_EnableWarehouseBinsCompletedEventArgs)
    
    ''' <summary>
    ''' With no None member, the first identifier (0) is the value of every unassigned field.
    ''' Assigning 2 or more compiles under Option Strict Off but cannot be serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum ClientSubscriptionSubType
        
        Magento = 0
        
        Miva = 1
    End Enum
    
    ''' <summary>
    ''' Standard (0) is the default, so a subscription never set reads as Standard. The other five
    ''' tiers take 1 to 5.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum ClientSubscriptionType
        
        Standard = 0
        
        Business = 1
        
        Enterprise = 2
        
        Exclusive = 3
        
        LimitedPartner = 4
        
        TurnStock = 5
    End Enum
    
    ''' <summary>
    ''' Normal (0) is the default, so a document is treated as Logo only when 1 is set explicitly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum ClientUserDocumentTypeType
        
        Normal = 0
        
        Logo = 1
    End Enum
    
    ''' <summary>
    ''' Values rise in declaration order from Saved (0) to Completed (4). Renumbering would change
    ''' what a numeric comparison such as status &gt;= ContainerStatusType.Received selects, and it
    ''' would change the meaning of any stored integers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum ContainerStatusType
        
        Saved = 0
        
        Ordered = 1
        
        Pending = 2
        
        Received = 3
        
        Completed = 4
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub ConvertCurrencyCompletedEventHandler(ByVal sender As Object, ByVal e As ConvertCurrencyCompletedEventArgs)
    
    ''' <summary>
    ''' SiteCost (0) is the default basis. LastCost is 1 and AverageCost is 2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum CostPlusBasedWholeSalePriceUsingType
        
        SiteCost = 0
        
        LastCost = 1
        
        AverageCost = 2
    End Enum
    
    ''' <summary>
    ''' The 249 members run from 0 to 248. US through CN fill 0 to 10, and the list then restarts
    ''' from AF at 11, so sorting by value is not sorting by code. US (0) is the default.
    ''' [Enum].Parse matches these identifiers case-sensitively unless ignoreCase is passed, so "us"
    ''' fails where "US" succeeds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.evnolia.com/")>  _
    Public Enum CountryCodeType
        
        US = 0
        
        UK = 1
        
        JP = 2
        
        FR = 3
        
        DE = 4
        
        CA = 5
        
        AU = 6
        
        IT = 7
        
        ES = 8
        
        MX = 9
        
        CN = 10
        
        AF = 11
        
        AL = 12
        
        DZ = 13
        
        ''' <summary>
        ''' [AS], [DO], [IS], [IN], [TO] and [ME] are bracketed only to escape Visual Basic
        ''' keywords. Their XML text and their [Enum].Parse names have no brackets, for example AS.
        ''' </summary>
        [AS] = 14
        
        AD = 15
        
        AO = 16
        
        AI = 17
        
        AQ = 18
        
        AG = 19
        
        AR = 20
        
        AM = 21
        
        AW = 22
        
        AT = 23
        
        AZ = 24
        
        BS = 25
        
        BH = 26
        
        BD = 27
        
        BB = 28
        
        BY = 29
        
        BE = 30
        
        BZ = 31
        
        BJ = 32
        
        BM = 33
        
        BT = 34
        
        BO = 35
        
        BA = 36
        
        BW = 37
        
        BV = 38
        
        BR = 39
        
        IO = 40
        
        BN = 41
        
        BG = 42
        
        BF = 43
        
        BI = 44
        
        KH = 45
        
        CM = 46
        
        CV = 47
        
        KY = 48
        
        CF = 49
        
        TD = 50
        
        CL = 51
        
        CX = 52
        
        CC = 53
        
        CO = 54
        
        KM = 55
        
        CG = 56
        
        CD = 57
        
        CK = 58
        
        CR = 59
        
        CI = 60
        
        HR = 61
        
        CU = 62
        
        CY = 63
        
        CZ = 64
        
        DK = 65
        
        DJ = 66
        
        DM = 67
        
        [DO] = 68
        
        TP = 69
        
        EC = 70
        
        EG = 71
        
        SV = 72
        
        GQ = 73
        
        ER = 74
        
        EE = 75
        
        ET = 76
        
        FK = 77
        
        FO = 78
        
        FJ = 79
        
        FI = 80
        
        GF = 81
        
        PF = 82
        
        TF = 83
        
        GA = 84
        
        GM = 85
        
        GE = 86
        
        GH = 87
        
        GI = 88
        
        GR = 89
        
        GL = 90
        
        GD = 91
        
        GP = 92
        
        GU = 93
        
        GT = 94
        
        GN = 95
        
        GW = 96
        
        GY = 97
        
        HT = 98
        
        HM = 99
        
        VA = 100
        
        HN = 101
        
        HK = 102
        
        HU = 103
        
        [IS] = 104
        
        [IN] = 105
        
        ID = 106
        
        IR = 107
        
        IQ = 108
        
        IE = 109
        
        IL = 110
        
        JM = 111
        
        JO = 112
        
        KZ = 113
        
        KE = 114
        
        KI = 115
        
        KP = 116
        
        KR = 117
        
        KW = 118
        
        KG = 119
        
        LA = 120
        
        LV = 121
        
        LB = 122
        
        LS = 123
        
        LR = 124
        
        LY = 125
        
        LI = 126
        
        LT = 127
        
        LU = 128
        
        MO = 129
        
        MK = 130
        
        MG = 131
        
        MW = 132
        
        MY = 133
        
        MV = 134
        
        ML = 135
        
        MT = 136
        
        MH = 137
        
        MQ = 138
        
        MR = 139
        
        MU = 140
        
        YT = 141
        
        FM = 142
        
        MD = 143
        
        MC = 144
        
        MN = 145
        
        MS = 146
        
        MA = 147
        
        MZ = 148
        
        MM = 149
        
        NA = 150
        
        NR = 151
        
        NP = 152
        
        NL = 153
        
        AN = 154
        
        NC = 155
        
        NZ = 156
        
        NI = 157
        
        NE = 158
        
        NG = 159
        
        NU = 160
        
        NF = 161
        
        MP = 162
        
        NO = 163
        
        OM = 164
        
        PK = 165
        
        PW = 166
        
        PS = 167
        
        PA = 168
        
        PG = 169
        
        PY = 170
        
        PE = 171
        
        PH = 172
        
        PN = 173
        
        PL = 174
        
        PT = 175
        
        PR = 176
        
        QA = 177
        
        RE = 178
        
        RO = 179
        
        RU = 180
        
        RW = 181
        
        SH = 182
        
        KN = 183
        
        LC = 184
        
        PM = 185
        
        VC = 186
        
        WS = 187
        
        SM = 188
        
        ST = 189
        
        SA = 190
        
        SN = 191
        
        SC = 192
        
        SL = 193
        
        SG = 194
        
        SK = 195
        
        SI = 196
        
        SB = 197
        
        SO = 198
        
        ZA = 199
        
        GS = 200
        
        LK = 201
        
        SD = 202
        
        SR = 203
        
        SJ = 204
        
        SZ = 205
        
        SE = 206
        
        CH = 207
        
        SY = 208
        
        TW = 209
        
        TJ = 210
        
        TZ = 211
        
        TH = 212
        
        TG = 213
        
        TK = 214
        
        [TO] = 215
        
        TT = 216
        
        TN = 217
        
        TR = 218
        
        TM = 219
        
        TC = 220
        
        TV = 221
        
        UG = 222
        
        UA = 223
        
        AE = 224
        
        UM = 225
        
        UY = 226
        
        UZ = 227
        
        VU = 228
        
        VE = 229
        
        VN = 230
        
        VG = 231
        
        VI = 232
        
        WF = 233
        
        EH = 234
        
        YE = 235
        
        YU = 236
        
        ZM = 237
        
        ZW = 238
        
        AA = 239
        
        QM = 240
        
        QN = 241
        
        QO = 242
        
        QP = 243
        
        JE = 244
        
        GG = 245
        
        ZZ = 246
        
        RS = 247
        
        ''' <summary>
        ''' [ME] holds the highest value, 248. A code appended after it with value 249 leaves every
        ''' existing stored number unchanged, while inserting one in the middle shifts nothing only
        ''' if its value is explicit and unused.
        ''' </summary>
        [ME] = 248
    End Enum
    
End Namespace
