Option Strict Off
Option Explicit On

Namespace SCOrdersWebService
Partial Public Class bvc_Order
    Inherits Global.System.Data.DataSet
    
    Partial Public Class bvc_OrderRow
        Inherits Global.System.Data.DataRow
        
        Private tablebvc_Order As bvc_OrderDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SrcMarkedAsPaid() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.SrcMarkedAsPaidColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SrcMarkedAsPaid' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.SrcMarkedAsPaidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OrderConfirmationSentToBuyer() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.OrderConfirmationSentToBuyerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderConfirmationSentToBuyer' in table 'bvc_Order' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.OrderConfirmationSentToBuyerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PaymentConfirmationSentToBuyer() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.PaymentConfirmationSentToBuyerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentConfirmationSentToBuyer' in table 'bvc_Order' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.PaymentConfirmationSentToBuyerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ShippingConfirmationSentToBuyer() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.ShippingConfirmationSentToBuyerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingConfirmationSentToBuyer' in table 'bvc_Order' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.ShippingConfirmationSentToBuyerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TotalPaymentRemindersSent() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.TotalPaymentRemindersSentColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalPaymentRemindersSent' in table 'bvc_Order' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.TotalPaymentRemindersSentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TrackingNumberProvided() As String
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.TrackingNumberProvidedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TrackingNumberProvided' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.TrackingNumberProvidedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property OrderSourceOrderTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.OrderSourceOrderTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderSourceOrderTotal' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.OrderSourceOrderTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PackageSize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.PackageSizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PackageSize' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.PackageSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FeedBackID() As String
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.FeedBackIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FeedBackID' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.FeedBackIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ShippingWeightTotalOz() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.ShippingWeightTotalOzColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingWeightTotalOz' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.ShippingWeightTotalOzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LockedForeBay() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.LockedForeBayColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LockedForeBay' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.LockedForeBayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property FinalValueTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.FinalValueTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FinalValueTotal' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.FinalValueTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PostingFeeTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.PostingFeeTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PostingFeeTotal' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.PostingFeeTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PaypalFeeTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.PaypalFeeTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaypalFeeTotal' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.PaypalFeeTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LockForBundlItems() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.LockForBundlItemsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LockForBundlItems' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.LockForBundlItemsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ShippingLocationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.ShippingLocationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingLocationID' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.ShippingLocationIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InventoryAdjusted() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.InventoryAdjustedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InventoryAdjusted' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.InventoryAdjustedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property StationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.StationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StationID' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.StationIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property eBayCheckoutStatus() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.eBayCheckoutStatusColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'eBayCheckoutStatus' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.eBayCheckoutStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property eBayPaymentStatus() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.eBayPaymentStatusColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'eBayPaymentStatus' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.eBayPaymentStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MarkettingSourceID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.MarkettingSourceIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MarkettingSourceID' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.MarkettingSourceIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CustomerServiceStatus() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.CustomerServiceStatusColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerServiceStatus' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.CustomerServiceStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property StatusDetails() As String
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.StatusDetailsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatusDetails' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.StatusDetailsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InvoicePreprintedDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.InvoicePreprintedDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePreprintedDate' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.InvoicePreprintedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InvoicePrintedDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.InvoicePrintedDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePrintedDate' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.InvoicePrintedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property GoogleOrderNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.GoogleOrderNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GoogleOrderNumber' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.GoogleOrderNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SiteCode() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.SiteCodeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteCode' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.SiteCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IsInDispute() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.IsInDisputeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsInDispute' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.IsInDisputeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property DisputeStartedOn() As Date
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.DisputeStartedOnColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DisputeStartedOn' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.DisputeStartedOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SrcMarkedAsPaidErrCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.SrcMarkedAsPaidErrCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SrcMarkedAsPaidErrCount' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.SrcMarkedAsPaidErrCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SrcUpdatedForShippingErrCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.SrcUpdatedForShippingErrCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SrcUpdatedForShippingErrCount' in table 'bvc_Order' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.SrcUpdatedForShippingErrCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TaxRate() As Double
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.TaxRateColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxRate' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.TaxRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CustomerServiceStatusDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.CustomerServiceStatusDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerServiceStatusDate' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.CustomerServiceStatusDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BackOrderNotifiedByEmail() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.BackOrderNotifiedByEmailColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BackOrderNotifiedByEmail' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.BackOrderNotifiedByEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BackOrderNotifiedByPhone() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.BackOrderNotifiedByPhoneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BackOrderNotifiedByPhone' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.BackOrderNotifiedByPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CustomerIP() As String
            Get
                Try 
                    Return CType(Me(Me.tablebvc_Order.CustomerIPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerIP' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebvc_Order.CustomerIPColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
