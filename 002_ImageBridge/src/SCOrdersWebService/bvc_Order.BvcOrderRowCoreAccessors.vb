' Exposes each column of one order row as a typed read/write property, so callers work with
' Integer, Double, Date, String and Boolean values instead of boxed Object cells. Every accessor
' indexes the row with the matching column object from the owning table field tablebvc_Order. On
' read, it casts the stored value to the property type. On write, it stores the value back into
' the row. Most getters catch the InvalidCastException that a DBNull cell produces and rethrow it
' as StrongTypingException naming the column, while ID, UserID, UserName, HandlingFee and
' ShippingStatus cast without that wrapper.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data
Imports System.Text.Json

Namespace SCOrdersWebService
Partial Public Class bvc_Order
    Inherits Global.System.Data.DataSet
    Partial Public Class bvc_OrderRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The debugger attribute keeps Just My Code stepping from entering these accessors. ID's
        ''' getter has no Try block, so a DBNull cell reaches the caller as a plain
        ''' InvalidCastException rather than StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property ID() As Integer
            Get
                ' Indexing with the DataColumn object instead of a column name skips a lookup by
                ' string on every read. CType then unboxes the stored Integer.
                Return CType(Me(Me.tablebvc_Order.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                ' Writing through the DataRow indexer changes the row's current version, so an
                ' attached row that was Unchanged is reported as Modified afterwards. The table's
                ' column type and constraints decide whether the value is accepted.
                Me(Me.tablebvc_Order.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' CompletedOrderID is a String column whose getter guards against DBNull with the
        ''' Try/Catch pattern shared by most accessors below.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property CompletedOrderID() As String
            Get
                ' The Try covers only the cast, so the only failure translated here is a cell that
                ' cannot become a String, which in practice is DBNull.Value.
                Try
                    Return CType(Me(Me.tablebvc_Order.CompletedOrderIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Take a row whose CompletedOrderID cell holds DBNull.Value: the cast throws
                    ' InvalidCastException, and this line rethrows StrongTypingException with the
                    ' column and table in the message and the cast failure kept as InnerException.
                    ' Callers that may meet an empty cell must therefore check it before reading.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompletedOrderID' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' The value is stored as given. No trimming or length check happens here, so
                ' column-level limits, if any, are enforced by the table.
                Me(Me.tablebvc_Order.CompletedOrderIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' UserID reads with a bare cast like ID, so an empty cell surfaces as
        ''' InvalidCastException, not StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property UserID() As Integer
            Get
                Return CType(Me(Me.tablebvc_Order.UserIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablebvc_Order.UserIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' UserName is the only String property read without the Try block. A DBNull cell therefore
        ''' fails inside the VB string conversion, and a handler written only for
        ''' StrongTypingException will not catch it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property UserName() As String
            Get
                Return CType(Me(Me.tablebvc_Order.UserNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablebvc_Order.UserNameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' SubTotal holds an amount as Double. Nothing in this row class computes it from line
        ''' items; it is whatever value was last loaded or assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property SubTotal() As Double
            Get
                Try
                    ' CType on a boxed Double unboxes the stored number unchanged. For example, a
                    ' cell holding 19.95 comes back as 19.95 with no rounding here.
                    Return CType(Me(Me.tablebvc_Order.SubTotalColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubTotal' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tablebvc_Order.SubTotalColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' TaxTotal is stored independently. Changing SubTotal does not recalculate it, so any tax
        ''' logic must set both.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property TaxTotal() As Double
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.TaxTotalColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxTotal' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' The new tax value replaces the old one in the row without touching GrandTotal,
                ' which has its own column.
                Me(Me.tablebvc_Order.TaxTotalColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' ShippingTotal is another independent amount column read with the DBNull-translating
        ''' pattern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property ShippingTotal() As Double
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.ShippingTotalColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingTotal' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tablebvc_Order.ShippingTotalColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' OrderDiscountsTotal is kept in its own column. Whether it is stored as a positive or
        ''' negative amount is decided by the code that writes it, not here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property OrderDiscountsTotal() As Double
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.OrderDiscountsTotalColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderDiscountsTotal' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tablebvc_Order.OrderDiscountsTotalColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' ShippingDiscountsTotal is separate from OrderDiscountsTotal, so discounts on shipping
        ''' and on the order are read and written independently.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property ShippingDiscountsTotal() As Double
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.ShippingDiscountsTotalColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingDiscountsTotal' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tablebvc_Order.ShippingDiscountsTotalColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' GrandTotal is not derived from the other total columns in this class. For example,
        ''' setting SubTotal 100, TaxTotal 8 and ShippingTotal 5 leaves GrandTotal unchanged until
        ''' it is set explicitly, so writers must keep it consistent themselves.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property GrandTotal() As Double
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.GrandTotalColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandTotal' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tablebvc_Order.GrandTotalColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' TimeOfOrder maps to System.DateTime. The getter returns the stored value as it is, with
        ''' no time-zone conversion or Kind adjustment.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property TimeOfOrder() As Date
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.TimeOfOrderColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TimeOfOrder' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablebvc_Order.TimeOfOrderColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' StatusCode is a raw Integer. The meaning of each code is not defined in this class, and
        ''' no range check is applied on read or write.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property StatusCode() As Integer
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.StatusCodeColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatusCode' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablebvc_Order.StatusCodeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' PaymentStatus is a separate Integer from StatusCode. Updating one does not change the
        ''' other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property PaymentStatus() As Integer
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.PaymentStatusColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentStatus' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablebvc_Order.PaymentStatusColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' AffiliateID uses the DBNull guard, so orders without an affiliate must be detected
        ''' before reading, or the getter throws StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property AffiliateID() As Integer
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.AffiliateIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AffiliateID' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablebvc_Order.AffiliateIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' HandlingFee reads with a bare cast like ID, so a DBNull cell raises InvalidCastException
        ''' directly. It is also not folded into GrandTotal by anything in this class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property HandlingFee() As Double
            Get
                Return CType(Me(Me.tablebvc_Order.HandlingFeeColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tablebvc_Order.HandlingFeeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' DownloadKey is read and written as an opaque String. No formatting or generation happens
        ''' in this accessor.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property DownloadKey() As String
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.DownloadKeyColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DownloadKey' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebvc_Order.DownloadKeyColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' LastUpdated is not stamped automatically. None of the setters in this class touch it, so
        ''' code that changes the row must assign it if it should track edits.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property LastUpdated() As Date
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.LastUpdatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastUpdated' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablebvc_Order.LastUpdatedColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Salt is read and written as an opaque String, like DownloadKey. This class does not
        ''' generate it or combine it with any other value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Salt() As String
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.SaltColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Salt' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebvc_Order.SaltColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' GiftWrapCharge is an extra Double amount with its own column. Like HandlingFee, nothing
        ''' here adds it into GrandTotal.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property GiftWrapCharge() As Double
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.GiftWrapChargeColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GiftWrapCharge' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tablebvc_Order.GiftWrapChargeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Instructions is free text stored as one String. An empty cell must be checked before
        ''' reading, or the guarded cast throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Instructions() As String
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.InstructionsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Instructions' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebvc_Order.InstructionsColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' BillingAddress is a single String. Any structure inside it, such as separate lines, is
        ''' not parsed or checked by this accessor.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property BillingAddress() As String
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.BillingAddressColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillingAddress' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebvc_Order.BillingAddressColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' ShippingStatus is one of the five properties without the DBNull guard. An empty cell
        ''' here throws InvalidCastException rather than StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property ShippingStatus() As Integer
            Get
                Return CType(Me(Me.tablebvc_Order.ShippingStatusColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablebvc_Order.ShippingStatusColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' OrderSource is an Integer code that pairs with OrderSourceOrderID below. The two columns
        ''' are set independently, and this class does not keep them consistent.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property OrderSource() As Integer
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.OrderSourceColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderSource' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablebvc_Order.OrderSourceColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' OrderSourceOrderID is stored as a String, so identifiers from the order source are kept
        ''' exactly as given, including leading zeros.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property OrderSourceOrderID() As String
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.OrderSourceOrderIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderSourceOrderID' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebvc_Order.OrderSourceOrderIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' ShippingMethodSelected is the chosen method as plain text. It does not depend on
        ''' ShippingCarrier or ShippingServiceCost.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property ShippingMethodSelected() As String
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.ShippingMethodSelectedColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' The two string pieces joined by & form one message of the same shape as the
                    ' other columns' messages. The line is only wrapped for length.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingMethodSelected' in table 'bvc_Order' is DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebvc_Order.ShippingMethodSelectedColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' ShippingServiceCost has its own column, separate from ShippingTotal. Setting one does
        ''' not update the other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property ShippingServiceCost() As Double
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.ShippingServiceCostColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingServiceCost' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tablebvc_Order.ShippingServiceCostColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' ShippingAddress, like BillingAddress, is one opaque String. Copying one address to the
        ''' other is left to callers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property ShippingAddress() As String
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.ShippingAddressColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingAddress' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebvc_Order.ShippingAddressColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' bExported is a Boolean flag read with the DBNull guard, so an unset flag throws instead
        ''' of reading as False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property bExported() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.bExportedColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bExported' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablebvc_Order.bExportedColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' ExportedToRMS is independent of bExported. Marking one as exported leaves the other
        ''' unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property ExportedToRMS() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.ExportedToRMSColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExportedToRMS' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablebvc_Order.ExportedToRMSColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' PaymentDate throws StrongTypingException for an empty cell. An unpaid order with no date
        ''' must be detected before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property PaymentDate() As Date
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.PaymentDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentDate' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablebvc_Order.PaymentDateColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' bRushOrder follows the same Boolean pattern. An empty cell throws rather than defaulting
        ''' to False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property bRushOrder() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.bRushOrderColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bRushOrder' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablebvc_Order.bRushOrderColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' IseBayUpdatedForShipping is a Boolean status flag. Setting it does not record when the
        ''' update happened; no date column is written with it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property IseBayUpdatedForShipping() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.IseBayUpdatedForShippingColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    ' The split message text joins into one string, so the exception reads the
                    ' same as for unsplit columns.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IseBayUpdatedForShipping' in table 'bvc_Order' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablebvc_Order.IseBayUpdatedForShippingColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' IsShippingDelivered is a separate flag from ShippingStatus. Writing one does not change
        ''' the other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property IsShippingDelivered() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.IsShippingDeliveredColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsShippingDelivered' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablebvc_Order.IsShippingDeliveredColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' IsFeedBackReceived is a plain Boolean read through the DBNull guard and written directly
        ''' into the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property IsFeedBackReceived() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.IsFeedBackReceivedColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsFeedBackReceived' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablebvc_Order.IsFeedBackReceivedColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' InvoicePrinted is stored like the other flags. Setting it True more than once simply
        ''' stores True again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property InvoicePrinted() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.InvoicePrintedColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoicePrinted' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablebvc_Order.InvoicePrintedColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' ShippingCarrier is free text with no validation against ShippingMethodSelected.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property ShippingCarrier() As String
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.ShippingCarrierColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShippingCarrier' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebvc_Order.ShippingCarrierColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' CompanyID is an Integer guarded against DBNull, unlike UserID and ID, which use bare
        ''' casts.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property CompanyID() As Integer
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.CompanyIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyID' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablebvc_Order.CompanyIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' SrcUpdatedForShipping pairs with SrcUpdatedOnForShipping below. Setting the flag does
        ''' not stamp the date, so callers must write both.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property SrcUpdatedForShipping() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.SrcUpdatedForShippingColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SrcUpdatedForShipping' in table 'bvc_Order' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablebvc_Order.SrcUpdatedForShippingColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' SrcUpdatedOnForShipping is a DateTime returned exactly as stored. An empty cell throws
        ''' StrongTypingException through the same guard as the other dates.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property SrcUpdatedOnForShipping() As Date
            Get
                Try
                    Return CType(Me(Me.tablebvc_Order.SrcUpdatedOnForShippingColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SrcUpdatedOnForShipping' in table 'bvc_Order' is DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                ' This writes only the date column. SrcUpdatedForShipping keeps whatever value it
                ' already had.
                Me(Me.tablebvc_Order.SrcUpdatedOnForShippingColumn) = value
            End Set
        End Property

    End Class

End Class
End Namespace
