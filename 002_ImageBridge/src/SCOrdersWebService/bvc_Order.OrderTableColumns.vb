' Describes orders to ADO.NET and XML serialization as typed DataSet tables: a shared
' schema-provider function on one nested table class, plus the constructors and one read-only
' column accessor per column on the Order table class. GetTypedTableSchema presents the table to
' XML serialization as an open content model (any XML Schema elements, then one diffgram element)
' tagged with the dataset namespace and a table type name. It also registers the whole dataset
' schema in the caller's schema set, unless a byte comparison finds it already there. The
' OrderDataTable constructors cover three entry points: a fresh table named "Order" set up inside
' BeginInit/EndInit, settings copied from an existing table, and deserialization followed by
' InitVars. Every column property returns a column field as it stands, so those fields must be
' assigned before the accessors yield anything other than Nothing.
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
        
        Partial Public Class bvc_OrderDataTable
            Inherits DataTable
            Implements System.Collections.IEnumerable
            
            ''' <summary>
            ''' Called with the schema set being assembled during XML serialization. It returns a
            ''' complex type for the table and, as a side effect, makes sure the dataset's full
            ''' schema is in xs. xs must not be Nothing, because Contains and Add are called on it.
            ''' A temporary bvc_Order is built only to read its Namespace and its serializable
            ''' schema; it is neither stored nor returned, so each call constructs a whole dataset.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
                ' The complex type holds only two fixed attributes and a wildcard sequence. The
                ' table's real columns are not spelled out here; they come from the dataset schema
                ' that is placed in xs further down.
                Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
                Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
                Dim ds As bvc_Order = New bvc_Order()
                ' First wildcard: zero to unbounded elements from the XML Schema namespace, with
                ' unbounded expressed as Decimal.MaxValue. This allows inline schema elements. Lax
                ' processing validates such elements only when a matching schema is available and
                ' skips them otherwise.
                Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
                any1.Namespace = "http://www.w3.org/2001/XMLSchema"
                any1.MinOccurs = New Decimal(0)
                any1.MaxOccurs = Decimal.MaxValue
                any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any1)
                ' Second wildcard: exactly one element from the diffgram namespace, because
                ' MinOccurs is 1 and MaxOccurs keeps its default of 1. This is where row data is
                ' carried in diffgram form.
                Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
                any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
                any2.MinOccurs = New Decimal(1)
                any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any2)
                ' The fixed "namespace" attribute carries the dataset's Namespace, read from the
                ' temporary instance, so a reader can tie this type to the schema registered
                ' below.
                Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
                attribute1.Name = "namespace"
                attribute1.FixedValue = ds.Namespace
                type.Attributes.Add(attribute1)
                ' tableTypeName is a literal string rather than being taken from the class. If the
                ' class is renamed, this string must be updated to match.
                Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
                attribute2.Name = "tableTypeName"
                attribute2.FixedValue = "bvc_OrderDataTable"
                type.Attributes.Add(attribute2)
                ' The sequence is attached only after both wildcards are in it. Its order, schema
                ' wildcard first and diffgram second, follows the order of the Add calls.
                type.Particle = sequence
                ' GetSchemaSerializable supplies the dataset schema. Its TargetNamespace decides
                ' whether xs might already hold an equivalent schema.
                Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
                ' A comparison is needed only when xs already has schemas under that target
                ' namespace. Otherwise execution goes straight to the Add at the end.
                If xs.Contains(dsSchema.TargetNamespace) Then
                    ' s1 receives the dataset schema's bytes once. s2 is reused as scratch space
                    ' for each candidate schema found in xs.
                    Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                    Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                    Try 
                        Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                        ' The dataset schema is serialized before the loop because it is the fixed
                        ' side of every comparison.
                        dsSchema.Write(s1)
                        ' Enumerates every schema xs holds for the same target namespace, since
                        ' more than one may be registered there.
                        Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                        Do While schemas.MoveNext
                            ' The non-generic enumerator yields Object, so each entry is cast to
                            ' XmlSchema before it can be written.
                            schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                            ' SetLength(0) empties s2 and, because Position cannot exceed Length,
                            ' also rewinds it to 0. Without it, a candidate writing 700 bytes
                            ' after one that wrote 900 would be appended after the old bytes, and
                            ' the length check would compare against a mixed stream.
                            s2.SetLength(0)
                            schema.Write(s2)
                            ' A candidate whose serialized length differs from s1 is ruled out at
                            ' once, without scanning any bytes.
                            If (s1.Length = s2.Length) Then
                                ' The writes left both streams positioned at their ends, so both
                                ' are rewound before the byte-by-byte read.
                                s1.Position = 0
                                s2.Position = 0
                                
                                ' Each pass reads one byte from each stream. The loop continues
                                ' while s1 has bytes left and the two bytes are equal. The body is
                                ' empty because the reads happen in the condition itself.
                                Do While ((s1.Position <> s1.Length)  _
                                            AndAlso (s1.ReadByte = s2.ReadByte))
                                    
                                    
                                Loop
                                ' When the loop has carried s1 to its end, the candidate is
                                ' treated as the same schema. The type is returned without adding,
                                ' so xs does not get a second copy under that namespace.
                                If (s1.Position = s1.Length) Then
                                    Return type
                                End If
                            End If
                            
                        Loop
                    Finally
                        ' The Finally closes both memory streams on every way out of the Try: an
                        ' early return on a match, falling through after no candidate matched, or
                        ' an exception from a Write.
                        If (Not (s1) Is Nothing) Then
                            s1.Close
                        End If
                        If (Not (s2) Is Nothing) Then
                            s2.Close
                        End If
                    End Try
                End If
                ' Reached when xs had no schema for the namespace or no candidate passed the
                ' comparison. The dataset schema is added before the type is returned, so later
                ' calls with the same xs can find it.
                xs.Add(dsSchema)
                Return type
            End Function
        End Class
        
        '''<summary>
        '''Represents the strongly named DataTable class.
        '''</summary>
        <System.Serializable(),  _
         System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
        Partial Public Class OrderDataTable
            Inherits DataTable
            Implements System.Collections.IEnumerable
            
            ''' <summary>
            ''' Builds a standalone, empty table named "Order". InitClass runs between BeginInit and
            ''' EndInit, so whatever it does to the table is handled as a single initialization
            ''' batch that EndInit completes.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Sub New()
                MyBase.New
                Me.TableName = "Order"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
            ''' <summary>
            ''' Copies table-level settings from an existing table onto this typed table; no columns
            ''' or rows are copied here. The source table must belong to a DataSet, because
            ''' table.DataSet is dereferenced for three comparisons and a Nothing DataSet would
            ''' throw.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Friend Sub New(ByVal table As DataTable)
                ' Starts from a blank DataTable. Unlike the parameterless constructor, this path
                ' neither calls InitClass nor brackets anything with BeginInit/EndInit.
                MyBase.New
                Me.TableName = table.TableName
                ' CaseSensitive, Locale and Namespace are copied only when the source table
                ' overrides its dataset's value. A table that merely inherited the dataset setting
                ' therefore keeps inheriting it, instead of having a fixed copy pinned on it.
                If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                    Me.CaseSensitive = table.CaseSensitive
                End If
                ' Locales are compared by their culture names via ToString. For example, a table
                ' set to "fr-FR" inside a dataset set to "en-US" has "fr-FR" copied across, while
                ' equal names leave Locale untouched.
                If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                    Me.Locale = table.Locale
                End If
                If (table.Namespace <> table.DataSet.Namespace) Then
                    Me.Namespace = table.Namespace
                End If
                ' Prefix and MinimumCapacity are not compared with any dataset value and are
                ' always copied from the source table.
                Me.Prefix = table.Prefix
                Me.MinimumCapacity = table.MinimumCapacity
            End Sub
            
            ''' <summary>
            ''' Deserialization constructor, used when a serialized instance is being rebuilt. The
            ''' base constructor restores the table from info and context, and only afterward is
            ''' InitVars called.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                ' InitVars runs after MyBase.New, so it operates on the already restored table.
                Me.InitVars
            End Sub
            
            ''' <summary>
            ''' Each column property returns the DataColumn object held in its field, not a row
            ''' value. Callers can pass it to a DataRow indexer, as in row(table.IDColumn), to avoid
            ''' looking columns up by name string. The getter does no checking and returns Nothing
            ''' if the field was never assigned.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property IDColumn() As DataColumn
                Get
                    Return Me.columnID
                End Get
            End Property
            
            ''' <summary>
            ''' Because the property is ReadOnly, callers can change settings on the returned column
            ''' object but cannot repoint the property to a different column.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property CompletedOrderIDColumn() As DataColumn
                Get
                    Return Me.columnCompletedOrderID
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property UserIDColumn() As DataColumn
                Get
                    Return Me.columnUserID
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property UserNameColumn() As DataColumn
                Get
                    Return Me.columnUserName
                End Get
            End Property
            
            ''' <summary>
            ''' The total-related accessors from here down to GrandTotalColumn only hand out column
            ''' references. No relation between these amounts is computed or enforced in this class.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property SubTotalColumn() As DataColumn
                Get
                    Return Me.columnSubTotal
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property TaxTotalColumn() As DataColumn
                Get
                    Return Me.columnTaxTotal
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property ShippingTotalColumn() As DataColumn
                Get
                    Return Me.columnShippingTotal
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property OrderDiscountsTotalColumn() As DataColumn
                Get
                    Return Me.columnOrderDiscountsTotal
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property ShippingDiscountsTotalColumn() As DataColumn
                Get
                    Return Me.columnShippingDiscountsTotal
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property GrandTotalColumn() As DataColumn
                Get
                    Return Me.columnGrandTotal
                End Get
            End Property
            
            ''' <summary>
            ''' Returns the column, not a timestamp. This getter neither sets nor checks the
            ''' column's data type.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property TimeOfOrderColumn() As DataColumn
                Get
                    Return Me.columnTimeOfOrder
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property StatusCodeColumn() As DataColumn
                Get
                    Return Me.columnStatusCode
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property PaymentStatusColumn() As DataColumn
                Get
                    Return Me.columnPaymentStatus
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property AffiliateIDColumn() As DataColumn
                Get
                    Return Me.columnAffiliateID
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property HandlingFeeColumn() As DataColumn
                Get
                    Return Me.columnHandlingFee
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property DownloadKeyColumn() As DataColumn
                Get
                    Return Me.columnDownloadKey
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property LastUpdatedColumn() As DataColumn
                Get
                    Return Me.columnLastUpdated
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property SaltColumn() As DataColumn
                Get
                    Return Me.columnSalt
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property GiftWrapChargeColumn() As DataColumn
                Get
                    Return Me.columnGiftWrapCharge
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property InstructionsColumn() As DataColumn
                Get
                    Return Me.columnInstructions
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property BillingAddressColumn() As DataColumn
                Get
                    Return Me.columnBillingAddress
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property ShippingStatusColumn() As DataColumn
                Get
                    Return Me.columnShippingStatus
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property OrderSourceColumn() As DataColumn
                Get
                    Return Me.columnOrderSource
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property OrderSourceOrderIDColumn() As DataColumn
                Get
                    Return Me.columnOrderSourceOrderID
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property ShippingMethodSelectedColumn() As DataColumn
                Get
                    Return Me.columnShippingMethodSelected
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property ShippingServiceCostColumn() As DataColumn
                Get
                    Return Me.columnShippingServiceCost
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property ShippingAddressColumn() As DataColumn
                Get
                    Return Me.columnShippingAddress
                End Get
            End Property
            
            ''' <summary>
            ''' Names are mirrored exactly, including a leading lowercase b: a property XColumn
            ''' always returns the field columnX. A new accessor added here should follow the same
            ''' pairing.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property bExportedColumn() As DataColumn
                Get
                    Return Me.columnbExported
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property ExportedToRMSColumn() As DataColumn
                Get
                    Return Me.columnExportedToRMS
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property PaymentDateColumn() As DataColumn
                Get
                    Return Me.columnPaymentDate
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property bRushOrderColumn() As DataColumn
                Get
                    Return Me.columnbRushOrder
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property IseBayUpdatedForShippingColumn() As DataColumn
                Get
                    Return Me.columnIseBayUpdatedForShipping
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property IsShippingDeliveredColumn() As DataColumn
                Get
                    Return Me.columnIsShippingDelivered
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property IsFeedBackReceivedColumn() As DataColumn
                Get
                    Return Me.columnIsFeedBackReceived
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property InvoicePrintedColumn() As DataColumn
                Get
                    Return Me.columnInvoicePrinted
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property ShippingCarrierColumn() As DataColumn
                Get
                    Return Me.columnShippingCarrier
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property CompanyIDColumn() As DataColumn
                Get
                    Return Me.columnCompanyID
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property SrcUpdatedForShippingColumn() As DataColumn
                Get
                    Return Me.columnSrcUpdatedForShipping
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property SrcUpdatedOnForShippingColumn() As DataColumn
                Get
                    Return Me.columnSrcUpdatedOnForShipping
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property SrcMarkedAsPaidColumn() As DataColumn
                Get
                    Return Me.columnSrcMarkedAsPaid
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property OrderConfirmationSentToBuyerColumn() As DataColumn
                Get
                    Return Me.columnOrderConfirmationSentToBuyer
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property PaymentConfirmationSentToBuyerColumn() As DataColumn
                Get
                    Return Me.columnPaymentConfirmationSentToBuyer
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property ShippingConfirmationSentToBuyerColumn() As DataColumn
                Get
                    Return Me.columnShippingConfirmationSentToBuyer
                End Get
            End Property
            
            ''' <summary>
            ''' Count-like columns are also exposed only as DataColumn references. Reading or
            ''' incrementing a count is done through a DataRow, not through this table property.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property TotalPaymentRemindersSentColumn() As DataColumn
                Get
                    Return Me.columnTotalPaymentRemindersSent
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property TrackingNumberProvidedColumn() As DataColumn
                Get
                    Return Me.columnTrackingNumberProvided
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property OrderSourceOrderTotalColumn() As DataColumn
                Get
                    Return Me.columnOrderSourceOrderTotal
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property PackageSizeColumn() As DataColumn
                Get
                    Return Me.columnPackageSize
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property FeedBackIDColumn() As DataColumn
                Get
                    Return Me.columnFeedBackID
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property ShippingWeightTotalOzColumn() As DataColumn
                Get
                    Return Me.columnShippingWeightTotalOz
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property LockedForeBayColumn() As DataColumn
                Get
                    Return Me.columnLockedForeBay
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property FinalValueTotalColumn() As DataColumn
                Get
                    Return Me.columnFinalValueTotal
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property PostingFeeTotalColumn() As DataColumn
                Get
                    Return Me.columnPostingFeeTotal
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property PaypalFeeTotalColumn() As DataColumn
                Get
                    Return Me.columnPaypalFeeTotal
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property LockForBundlItemsColumn() As DataColumn
                Get
                    Return Me.columnLockForBundlItems
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property ShippingLocationIDColumn() As DataColumn
                Get
                    Return Me.columnShippingLocationID
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property InventoryAdjustedColumn() As DataColumn
                Get
                    Return Me.columnInventoryAdjusted
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property StationIDColumn() As DataColumn
                Get
                    Return Me.columnStationID
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property eBayCheckoutStatusColumn() As DataColumn
                Get
                    Return Me.columneBayCheckoutStatus
                End Get
            End Property
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property eBayPaymentStatusColumn() As DataColumn
                Get
                    Return Me.columneBayPaymentStatus
                End Get
            End Property
            
            ''' <summary>
            ''' Like every accessor in this class, this property has no setter and no side effects,
            ''' so calling it repeatedly always returns the same field value.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public ReadOnly Property MarkettingSourceIDColumn() As DataColumn
                Get
                    Return Me.columnMarkettingSourceID
                End Get
            End Property
            
        End Class
        
    End Class
    
End Namespace
