Namespace SCOrdersWebService

    Partial Public Class bvc_Order
        Inherits System.Data.DataSet

        Partial Public Class OrderDataTable
            Inherits DataTable
            Implements System.Collections.IEnumerable

            ''' <summary>
            ''' Each column property returns the table's own DataColumn object held in its field.
            ''' Passing these objects, rather than column-name strings, to row indexers, views or
            ''' expressions means a missing column shows up at compile time instead of at run time.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property CustomerServiceStatusColumn() As System.Data.DataColumn
                Get
                    ' This getter only reads the field, so it returns the right column only after
                    ' InitVars has set that field for this instance, which is why Clone calls
                    ' InitVars before handing a copy out. AddOrderRow feeds this column from slot
                    ' 60 of its value array, an Integer parameter.
                    Return Me.columnCustomerServiceStatus
                End Get
            End Property

            ''' <summary>
            ''' As on each property here, DebuggerNonUserCode lets the debugger step over the getter
            ''' when Just My Code is on. AddOrderRow fills this column from slot 61, a String. That
            ''' slot sits between an Integer slot and a Date slot, so moving it by one place makes
            ''' ItemArray throw, unless the text happens to convert.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property StatusDetailsColumn() As System.Data.DataColumn
                Get
                    Return Me.columnStatusDetails
                End Get
            End Property

            ''' <summary>
            ''' Slot 62, a Date. The next slot, 63, is also a Date, so swapping these two parameters
            ''' or their array slots stores each date in the other column with no error at all.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property InvoicePreprintedDateColumn() As System.Data.DataColumn
                Get
                    Return Me.columnInvoicePreprintedDate
                End Get
            End Property

            ''' <summary>
            ''' Slot 63, the second of the two adjacent Date slots described above. Only a
            ''' comparison against the schema shows whether the pair is in the right order.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property InvoicePrintedDateColumn() As System.Data.DataColumn
                Get
                    Return Me.columnInvoicePrintedDate
                End Get
            End Property

            ''' <summary>
            ''' Slot 64, a String. Slots 64 to 67 take four different parameter types in turn:
            ''' String, Integer, Boolean and Date. A one-place shift in this stretch is less likely
            ''' to pass silently than one in the runs of same-typed slots further on.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property GoogleOrderNumberColumn() As System.Data.DataColumn
                Get
                    Return Me.columnGoogleOrderNumber
                End Get
            End Property

            ''' <summary>
            ''' Slot 65, an Integer. A second Integer, OrderSiteCode, fills slot 103. These are
            ''' separate columns, and AddOrderRow sets each from its own parameter without relating
            ''' them.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property SiteCodeColumn() As System.Data.DataColumn
                Get
                    Return Me.columnSiteCode
                End Get
            End Property

            ''' <summary>
            ''' Slot 66, a Boolean, so AddOrderRow always writes True or False here. The date in
            ''' slot 67 is written independently, and nothing in AddOrderRow ties one to the other.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property IsInDisputeColumn() As System.Data.DataColumn
                Get
                    Return Me.columnIsInDispute
                End Get
            End Property

            ''' <summary>
            ''' Slot 67, a Date. Because the parameter is a value type, a row created with
            ''' IsInDispute set to False still gets a date in this column, namely whatever the
            ''' caller passed.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property DisputeStartedOnColumn() As System.Data.DataColumn
                Get
                    Return Me.columnDisputeStartedOn
                End Get
            End Property

            ''' <summary>
            ''' Slot 68, an Integer, followed by another Integer at slot 69. These two counts are
            ''' positional neighbours of one type, so a swap between them is not detected.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property SrcMarkedAsPaidErrCountColumn() As System.Data.DataColumn
                Get
                    Return Me.columnSrcMarkedAsPaidErrCount
                End Get
            End Property

            ''' <summary>
            ''' Slot 69, the second Integer of that pair. AddOrderRow overwrites any column default
            ''' with the value passed, so a caller who passes 0 starts the row at 0 whatever the
            ''' column's default is.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property SrcUpdatedForShippingErrCountColumn() As System.Data.DataColumn
                Get
                    Return Me.columnSrcUpdatedForShippingErrCount
                End Get
            End Property

            ''' <summary>
            ''' Slot 70, a Double. This is one column of the mix-up example in AddOrderRow.
            ''' ShippingWeight at slot 79 is also a Double, so a value meant for one converts
            ''' cleanly into the other and is stored without complaint.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property TaxRateColumn() As System.Data.DataColumn
                Get
                    Return Me.columnTaxRate
                End Get
            End Property

            ''' <summary>
            ''' Slot 71, a Date that AddOrderRow sets independently of the Integer in slot 60.
            ''' Changing one of these columns on the row later does not change the other.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property CustomerServiceStatusDateColumn() As System.Data.DataColumn
                Get
                    Return Me.columnCustomerServiceStatusDate
                End Get
            End Property

            ''' <summary>
            ''' Slot 72, a Boolean, with another Boolean at slot 73. Like other same-typed
            ''' neighbours, the pair can be swapped without any error.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property BackOrderNotifiedByEmailColumn() As System.Data.DataColumn
                Get
                    Return Me.columnBackOrderNotifiedByEmail
                End Get
            End Property

            ''' <summary>
            ''' Slot 73, the second Boolean of the pair. Slots 72 and 73 must stay in the same order
            ''' as the parameters BackOrderNotifiedByEmail and BackOrderNotifiedByPhone.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property BackOrderNotifiedByPhoneColumn() As System.Data.DataColumn
                Get
                    Return Me.columnBackOrderNotifiedByPhone
                End Get
            End Property

            ''' <summary>
            ''' Slot 74, a String stored as given, with no format check. If the column has a
            ''' MaxLength, a longer string makes ItemArray throw, and the row is never added.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property CustomerIPColumn() As System.Data.DataColumn
                Get
                    Return Me.columnCustomerIP
                End Get
            End Property

            ''' <summary>
            ''' Slot 75, a Double. AddOrderRow does no rounding, so the amount keeps the full Double
            ''' precision the caller passed.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property DeclaredValueColumn() As System.Data.DataColumn
                Get
                    Return Me.columnDeclaredValue
                End Get
            End Property

            ''' <summary>
            ''' Slot 76, the first of three adjacent Boolean slots, 76 to 78. Any two of them can be
            ''' swapped without an error.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property RequireDeliveryConfirmationColumn() As System.Data.DataColumn
                Get
                    Return Me.columnRequireDeliveryConfirmation
                End Get
            End Property

            ''' <summary>
            ''' Slot 77, the middle Boolean of that run of three.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property RequireSignatureConfirmationColumn() As System.Data.DataColumn
                Get
                    Return Me.columnRequireSignatureConfirmation
                End Get
            End Property

            ''' <summary>
            ''' Slot 78, the last of the three Booleans. The Double slots begin right after it.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property ShipViaEndiciaColumn() As System.Data.DataColumn
                Get
                    Return Me.columnShipViaEndicia
                End Get
            End Property

            ''' <summary>
            ''' Slot 79, a Double and the other half of the TaxRate mix-up example. It sits just
            ''' before the Double at slot 80, another neighbour it can be swapped with silently.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property ShippingWeightColumn() As System.Data.DataColumn
                Get
                    Return Me.columnShippingWeight
                End Get
            End Property

            ''' <summary>
            ''' Slot 80, a Double, followed by the Integer at slot 81.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property InsuranceTotalColumn() As System.Data.DataColumn
                Get
                    Return Me.columnInsuranceTotal
                End Get
            End Property

            ''' <summary>
            ''' Slot 81, an Integer. A Double from slot 80 moved here is converted by the column
            ''' rather than rejected, so a fractional amount would not survive.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property InsuranceIDColumn() As System.Data.DataColumn
                Get
                    Return Me.columnInsuranceID
                End Get
            End Property

            ''' <summary>
            ''' Slot 82, an Integer count. Its Date partner follows at slot 83.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property FeedBackRemindersCountColumn() As System.Data.DataColumn
                Get
                    Return Me.columnFeedBackRemindersCount
                End Get
            End Property

            ''' <summary>
            ''' Slot 83, a Date. This pair runs count then date, while the payment pair at slots 84
            ''' and 85 puts the date first. Copying one pair's argument order onto the other puts
            ''' each value in a column of the wrong type, and ItemArray then throws.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property FeedBackRemindersLastSentOnColumn() As System.Data.DataColumn
                Get
                    Return Me.columnFeedBackRemindersLastSentOn
                End Get
            End Property

            ''' <summary>
            ''' Slot 84, a Date that comes before its count at slot 85, the reverse of the feedback
            ''' pair.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property PaymentRemindersLastSentOnColumn() As System.Data.DataColumn
                Get
                    Return Me.columnPaymentRemindersLastSentOn
                End Get
            End Property

            ''' <summary>
            ''' Slot 85, an Integer. Slot 43 takes another Integer parameter,
            ''' TotalPaymentRemindersSent, and AddOrderRow keeps the two as separate values without
            ''' comparing them.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property PaymentRemindersCountColumn() As System.Data.DataColumn
                Get
                    Return Me.columnPaymentRemindersCount
                End Get
            End Property

            ''' <summary>
            ''' Slot 86, a Boolean, next to the Boolean at slot 87.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property IsWholeSaleOrderColumn() As System.Data.DataColumn
                Get
                    Return Me.columnIsWholeSaleOrder
                End Get
            End Property

            ''' <summary>
            ''' Slot 87, a Boolean set on its own. AddOrderRow does not require the ConfirmedBy and
            ''' ConfirmedOn values at slots 88 and 89 to agree with it.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property IsConfirmedColumn() As System.Data.DataColumn
                Get
                    Return Me.columnIsConfirmed
                End Get
            End Property

            ''' <summary>
            ''' Slot 88, an Integer, so this overload cannot express a row without this value.
            ''' Whatever number the caller passes, 0 included, is stored.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property ConfirmedByColumn() As System.Data.DataColumn
                Get
                    Return Me.columnConfirmedBy
                End Get
            End Property

            ''' <summary>
            ''' Slot 89, a Date, followed by the Boolean at slot 90.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property ConfirmedOnColumn() As System.Data.DataColumn
                Get
                    Return Me.columnConfirmedOn
                End Get
            End Property

            ''' <summary>
            ''' Slot 90, a Boolean between a Date slot and a run of Integer slots.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property AllowCombineShippingColumn() As System.Data.DataColumn
                Get
                    Return Me.columnAllowCombineShipping
                End Get
            End Property

            ''' <summary>
            ''' Slot 91, the first of four adjacent Integer slots, 91 to 94. Any reordering among
            ''' them stores values in the wrong columns without an error.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property DropShipStatusColumn() As System.Data.DataColumn
                Get
                    Return Me.columnDropShipStatus
                End Get
            End Property

            ''' <summary>
            ''' Slot 92, in the middle of that Integer run.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property SalesRepIdColumn() As System.Data.DataColumn
                Get
                    Return Me.columnSalesRepId
                End Get
            End Property

            ''' <summary>
            ''' Slot 93, an Integer rather than a Boolean, so any whole number the caller passes is
            ''' kept, not just 0 or 1.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property ReadyToShipColumn() As System.Data.DataColumn
                Get
                    Return Me.columnReadyToShip
                End Get
            End Property

            ''' <summary>
            ''' Slot 94, an Integer like slot 93. The two are adjacent and share a type, so they are
            ''' easy to transpose.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property ReadyToProcessColumn() As System.Data.DataColumn
                Get
                    Return Me.columnReadyToProcess
                End Get
            End Property

            ''' <summary>
            ''' Slot 95, a String. If the column has a MaxLength, a longer value makes ItemArray
            ''' throw, and the row is not added.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property ReferralURLColumn() As System.Data.DataColumn
                Get
                    Return Me.columnReferralURL
                End Get
            End Property

            ''' <summary>
            ''' Slot 96, an Integer, followed by the Integer at slot 97.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property HowHeardColumn() As System.Data.DataColumn
                Get
                    Return Me.columnHowHeard
                End Get
            End Property

            ''' <summary>
            ''' Slot 97, an Integer stored as passed. AddOrderRow does no lookup on it; FindByID can
            ''' fetch the row with that key if the caller needs it.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property ParentOrderIDColumn() As System.Data.DataColumn
                Get
                    Return Me.columnParentOrderID
                End Get
            End Property

            ''' <summary>
            ''' Slot 98, a String, followed by the Boolean at slot 99.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property eBaySellingManagerSalesRecordNumberColumn() As System.Data.DataColumn
                Get
                    Return Me.columneBaySellingManagerSalesRecordNumber
                End Get
            End Property

            ''' <summary>
            ''' Slot 99, a Boolean between two String slots, so a one-place shift here brings text
            ''' into a Boolean column and usually fails at ItemArray.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property IsGiftOrderColumn() As System.Data.DataColumn
                Get
                    Return Me.columnIsGiftOrder
                End Get
            End Property

            ''' <summary>
            ''' Slot 100, the first of three adjacent String slots, 100 to 102. Any string converts
            ''' into a String column, so a reorder among them raises no error.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property ShippingPhoneNumberColumn() As System.Data.DataColumn
                Get
                    Return Me.columnShippingPhoneNumber
                End Get
            End Property

            ''' <summary>
            ''' Slot 101, the middle String of that run.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property ShippingZipCodeColumn() As System.Data.DataColumn
                Get
                    Return Me.columnShippingZipCode
                End Get
            End Property

            ''' <summary>
            ''' Slot 102, a String. Any uniqueness for it can come only from a table constraint, and
            ''' a breach of one would surface at Rows.Add in AddOrderRow, after the row was filled.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property ImportSourceUniqueIDColumn() As System.Data.DataColumn
                Get
                    Return Me.columnImportSourceUniqueID
                End Get
            End Property

            ''' <summary>
            ''' Slot 103, the first of four adjacent Integer slots, 103 to 106. These again accept
            ''' any transposition without error.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property OrderSiteCodeColumn() As System.Data.DataColumn
                Get
                    Return Me.columnOrderSiteCode
                End Get
            End Property

            ''' <summary>
            ''' Slot 104, an Integer.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property OrderCurrencyCodeColumn() As System.Data.DataColumn
                Get
                    Return Me.columnOrderCurrencyCode
                End Get
            End Property

            ''' <summary>
            ''' Slot 105, an Integer.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property FBAShippingStatusColumn() As System.Data.DataColumn
                Get
                    Return Me.columnFBAShippingStatus
                End Get
            End Property

            ''' <summary>
            ''' Slot 106, the last Integer of that run, before the Boolean at slot 107.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property ShippingSourceColumn() As System.Data.DataColumn
                Get
                    Return Me.columnShippingSource
                End Get
            End Property

            ''' <summary>
            ''' Slot 107, a Boolean set independently of the text at slot 108 and the count at slot
            ''' 109.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property AddressVerifiedColumn() As System.Data.DataColumn
                Get
                    Return Me.columnAddressVerified
                End Get
            End Property

            ''' <summary>
            ''' Slot 108, a String between a Boolean slot and an Integer slot.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property AddressVerificationErrorColumn() As System.Data.DataColumn
                Get
                    Return Me.columnAddressVerificationError
                End Get
            End Property

            ''' <summary>
            ''' Slot 109, an Integer count.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property AddressVerificationFailureCountColumn() As System.Data.DataColumn
                Get
                    Return Me.columnAddressVerificationFailureCount
                End Get
            End Property

            ''' <summary>
            ''' Slot 110, a String. Slot 24 takes a different String parameter,
            ''' ShippingMethodSelected, and AddOrderRow stores both as passed without comparing
            ''' them.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property ShippingMethodRequestedColumn() As System.Data.DataColumn
                Get
                    Return Me.columnShippingMethodRequested
                End Get
            End Property

            ''' <summary>
            ''' Slot 111, a String. Slot 23 holds OrderSourceOrderID, another String. Any rule
            ''' linking the two must be kept by the caller, since AddOrderRow writes each slot on
            ''' its own.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property UniqueOrderSourceOrderIDColumn() As System.Data.DataColumn
                Get
                    Return Me.columnUniqueOrderSourceOrderID
                End Get
            End Property

            ''' <summary>
            ''' Slot 112 is the last of the 113 slots, numbered 0 to 112. An array longer than the
            ''' column count makes ItemArray throw, so with only 112 columns this slot would fail. A
            ''' shorter array leaves the trailing columns at their defaults. A new column needs a
            ''' parameter and a slot at its own schema position.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public ReadOnly Property ShippedByColumn() As System.Data.DataColumn
                Get
                    Return Me.columnShippedBy
                End Get
            End Property

            ''' <summary>
            ''' Example: two rows are added and accepted, then one is removed with Delete, and Count
            ''' stays 2 until AcceptChanges drops the deleted row, after which it is 1. A row
            ''' deleted while still Added leaves Rows at once, so it is never counted.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
             Global.System.ComponentModel.Browsable(False)> _
            Public ReadOnly Property Count() As Integer
                Get
                    ' This counts every row in Rows, including rows deleted but not yet accepted,
                    ' so it can be larger than the number of rows a caller can read.
                    ' Browsable(False) keeps it out of designer property grids.
                    Return Me.Rows.Count
                End Get
            End Property

            ''' <summary>
            ''' Default lets callers write table(i) for table.Item(i). With Count 3, the valid
            ''' indexes are 0, 1 and 2, and table(3) throws. Indexes shift when a row leaves Rows,
            ''' so an index saved earlier can later point at a different row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public Default ReadOnly Property Item(ByVal index As Integer) As OrderRow
                Get
                    ' The index is zero-based and follows the order of Rows. A value outside 0 to
                    ' Count - 1 throws IndexOutOfRangeException. As with Count, the row returned
                    ' may be one marked Deleted.
                    Return CType(Me.Rows(index), OrderRow)
                End Get
            End Property

            ''' <summary>
            ''' Handlers attach with AddHandler, or through a WithEvents field and Handles, and must
            ''' match the OrderRowChangeEventHandler signature. The table keeps a reference to each
            ''' attached handler, so a subscriber that is done with the table should detach with
            ''' RemoveHandler.
            ''' </summary>
            <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public Event OrderRowChanging As OrderRowChangeEventHandler

            ''' <summary>
            ''' The same subscription rules apply as for OrderRowChanging. The two are separate
            ''' events, so a handler on one does not receive the other.
            ''' </summary>
            <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public Event OrderRowChanged As OrderRowChangeEventHandler

            ''' <summary>
            ''' The deletion events use the same delegate type as the change events, so one handler
            ''' method with that signature can be attached to all four.
            ''' </summary>
            <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public Event OrderRowDeleting As OrderRowChangeEventHandler

            ''' <summary>
            ''' Attaching the same handler twice makes it run twice each time the event is raised,
            ''' because a Visual Basic event keeps a delegate list that allows duplicates.
            ''' </summary>
            <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public Event OrderRowDeleted As OrderRowChangeEventHandler

            ''' <summary>
            ''' Use this overload for a row built with NewRow and filled column by column. Such a
            ''' row can keep null values where the positional overload cannot. Passing Nothing makes
            ''' Rows.Add throw ArgumentNullException.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public Overloads Sub AddOrderRow(ByVal row As OrderRow)
                ' The row must come from this table's NewRow and must not be in any table yet. A
                ' row that is already added, or that belongs to another table, makes Rows.Add
                ' throw ArgumentException. The same constraint checks apply here as in the other
                ' overload.
                Me.Rows.Add(row)
            End Sub

            ''' <summary>
            ''' Takes one positional argument per column, except the first column, which is filled
            ''' with Nothing below. This parameter list and the value array must always be changed
            ''' together and kept in the same order.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public Overloads Function AddOrderRow( _
                        ByVal CompletedOrderID As String, _
                        ByVal UserID As Integer, _
                        ByVal UserName As String, _
                        ByVal SubTotal As Double, _
                        ByVal TaxTotal As Double, _
                        ByVal ShippingTotal As Double, _
                        ByVal OrderDiscountsTotal As Double, _
                        ByVal ShippingDiscountsTotal As Double, _
                        ByVal GrandTotal As Double, _
                        ByVal TimeOfOrder As Date, _
                        ByVal StatusCode As Integer, _
                        ByVal PaymentStatus As Integer, _
                        ByVal AffiliateID As Integer, _
                        ByVal HandlingFee As Double, _
                        ByVal DownloadKey As String, _
                        ByVal LastUpdated As Date, _
                        ByVal Salt As String, _
                        ByVal GiftWrapCharge As Double, _
                        ByVal Instructions As String, _
                        ByVal BillingAddress As String, _
                        ByVal ShippingStatus As Integer, _
                        ByVal OrderSource As Integer, _
                        ByVal OrderSourceOrderID As String, _
                        ByVal ShippingMethodSelected As String, _
                        ByVal ShippingServiceCost As Double, _
                        ByVal ShippingAddress As String, _
                        ByVal bExported As Boolean, _
                        ByVal ExportedToRMS As Boolean, _
                        ByVal PaymentDate As Date, _
                        ByVal bRushOrder As Boolean, _
                        ByVal IseBayUpdatedForShipping As Boolean, _
                        ByVal IsShippingDelivered As Boolean, _
                        ByVal IsFeedBackReceived As Boolean, _
                        ByVal InvoicePrinted As Boolean, _
                        ByVal ShippingCarrier As String, _
                        ByVal CompanyID As Integer, _
                        ByVal SrcUpdatedForShipping As Boolean, _
                        ByVal SrcUpdatedOnForShipping As Date, _
                        ByVal SrcMarkedAsPaid As Boolean, _
                        ByVal OrderConfirmationSentToBuyer As Boolean, _
                        ByVal PaymentConfirmationSentToBuyer As Boolean, _
                        ByVal ShippingConfirmationSentToBuyer As Boolean, _
                        ByVal TotalPaymentRemindersSent As Integer, _
                        ByVal TrackingNumberProvided As String, _
                        ByVal OrderSourceOrderTotal As Double, _
                        ByVal PackageSize As Integer, _
                        ByVal FeedBackID As String, _
                        ByVal ShippingWeightTotalOz As Integer, _
                        ByVal LockedForeBay As Boolean, _
                        ByVal FinalValueTotal As Double, _
                        ByVal PostingFeeTotal As Double, _
                        ByVal PaypalFeeTotal As Double, _
                        ByVal LockForBundlItems As Boolean, _
                        ByVal ShippingLocationID As Integer, _
                        ByVal InventoryAdjusted As Boolean, _
                        ByVal StationID As Integer, _
                        ByVal eBayCheckoutStatus As Integer, _
                        ByVal eBayPaymentStatus As Integer, _
                        ByVal MarkettingSourceID As Integer, _
                        ByVal CustomerServiceStatus As Integer, _
                        ByVal StatusDetails As String, _
                        ByVal InvoicePreprintedDate As Date, _
                        ByVal InvoicePrintedDate As Date, _
                        ByVal GoogleOrderNumber As String, _
                        ByVal SiteCode As Integer, _
                        ByVal IsInDispute As Boolean, _
                        ByVal DisputeStartedOn As Date, _
                        ByVal SrcMarkedAsPaidErrCount As Integer, _
                        ByVal SrcUpdatedForShippingErrCount As Integer, _
                        ByVal TaxRate As Double, _
                        ByVal CustomerServiceStatusDate As Date, _
                        ByVal BackOrderNotifiedByEmail As Boolean, _
                        ByVal BackOrderNotifiedByPhone As Boolean, _
                        ByVal CustomerIP As String, _
                        ByVal DeclaredValue As Double, _
                        ByVal RequireDeliveryConfirmation As Boolean, _
                        ByVal RequireSignatureConfirmation As Boolean, _
                        ByVal ShipViaEndicia As Boolean, _
                        ByVal ShippingWeight As Double, _
                        ByVal InsuranceTotal As Double, _
                        ByVal InsuranceID As Integer, _
                        ByVal FeedBackRemindersCount As Integer, _
                        ByVal FeedBackRemindersLastSentOn As Date, _
                        ByVal PaymentRemindersLastSentOn As Date, _
                        ByVal PaymentRemindersCount As Integer, _
                        ByVal IsWholeSaleOrder As Boolean, _
                        ByVal IsConfirmed As Boolean, _
                        ByVal ConfirmedBy As Integer, _
                        ByVal ConfirmedOn As Date, _
                        ByVal AllowCombineShipping As Boolean, _
                        ByVal DropShipStatus As Integer, _
                        ByVal SalesRepId As Integer, _
                        ByVal ReadyToShip As Integer, _
                        ByVal ReadyToProcess As Integer, _
                        ByVal ReferralURL As String, _
                        ByVal HowHeard As Integer, _
                        ByVal ParentOrderID As Integer, _
                        ByVal eBaySellingManagerSalesRecordNumber As String, _
                        ByVal IsGiftOrder As Boolean, _
                        ByVal ShippingPhoneNumber As String, _
                        ByVal ShippingZipCode As String, _
                        ByVal ImportSourceUniqueID As String, _
                        ByVal OrderSiteCode As Integer, _
                        ByVal OrderCurrencyCode As Integer, _
                        ByVal FBAShippingStatus As Integer, _
                        ByVal ShippingSource As Integer, _
                        ByVal AddressVerified As Boolean, _
                        ByVal AddressVerificationError As String, _
                        ByVal AddressVerificationFailureCount As Integer, _
                        ByVal ShippingMethodRequested As String, _
                        ByVal UniqueOrderSourceOrderID As String, _
                        ByVal ShippedBy As Integer) As OrderRow
                ' NewRow returns a detached row that carries the column defaults. It follows this
                ' table's schema but is not in Rows until it is added below. The cast relies on
                ' this table creating OrderRow instances.
                Dim rowOrderRow As OrderRow = CType(Me.NewRow, OrderRow)
                ' This array is written into the row by position, so it must list one value per
                ' column in exactly the table's column order. If a column is moved in the schema,
                ' or a parameter here, without moving its slot, values land in the wrong column
                ' without any error whenever the types still convert. For example, a Double tax
                ' rate can end up in a Double shipping weight. The first slot is Nothing, and
                ' ItemArray leaves a column unchanged when its slot is Nothing, so the first
                ' column keeps whatever NewRow gave it and no caller value is taken for it. The
                ' same applies to any String parameter passed as Nothing: that column keeps its
                ' default instead of being cleared.
                Dim columnValuesArray() As Object = New Object() {Nothing, CompletedOrderID, UserID, UserName, SubTotal, TaxTotal, ShippingTotal, OrderDiscountsTotal, ShippingDiscountsTotal, GrandTotal, TimeOfOrder, StatusCode, PaymentStatus, AffiliateID, HandlingFee, DownloadKey, LastUpdated, Salt, GiftWrapCharge, Instructions, BillingAddress, ShippingStatus, OrderSource, OrderSourceOrderID, ShippingMethodSelected, ShippingServiceCost, ShippingAddress, bExported, ExportedToRMS, PaymentDate, bRushOrder, IseBayUpdatedForShipping, IsShippingDelivered, IsFeedBackReceived, InvoicePrinted, ShippingCarrier, CompanyID, SrcUpdatedForShipping, SrcUpdatedOnForShipping, SrcMarkedAsPaid, OrderConfirmationSentToBuyer, PaymentConfirmationSentToBuyer, ShippingConfirmationSentToBuyer, TotalPaymentRemindersSent, TrackingNumberProvided, OrderSourceOrderTotal, PackageSize, FeedBackID, ShippingWeightTotalOz, LockedForeBay, FinalValueTotal, PostingFeeTotal, PaypalFeeTotal, LockForBundlItems, ShippingLocationID, InventoryAdjusted, StationID, eBayCheckoutStatus, eBayPaymentStatus, MarkettingSourceID, CustomerServiceStatus, StatusDetails, InvoicePreprintedDate, InvoicePrintedDate, GoogleOrderNumber, SiteCode, IsInDispute, DisputeStartedOn, SrcMarkedAsPaidErrCount, SrcUpdatedForShippingErrCount, TaxRate, CustomerServiceStatusDate, BackOrderNotifiedByEmail, BackOrderNotifiedByPhone, CustomerIP, DeclaredValue, RequireDeliveryConfirmation, RequireSignatureConfirmation, ShipViaEndicia, ShippingWeight, InsuranceTotal, InsuranceID, FeedBackRemindersCount, FeedBackRemindersLastSentOn, PaymentRemindersLastSentOn, PaymentRemindersCount, IsWholeSaleOrder, IsConfirmed, ConfirmedBy, ConfirmedOn, AllowCombineShipping, DropShipStatus, SalesRepId, ReadyToShip, ReadyToProcess, ReferralURL, HowHeard, ParentOrderID, eBaySellingManagerSalesRecordNumber, IsGiftOrder, ShippingPhoneNumber, ShippingZipCode, ImportSourceUniqueID, OrderSiteCode, OrderCurrencyCode, FBAShippingStatus, ShippingSource, AddressVerified, AddressVerificationError, AddressVerificationFailureCount, ShippingMethodRequested, UniqueOrderSourceOrderID, ShippedBy}
                ' Setting ItemArray converts each slot to its column's type while the row is still
                ' detached. A value that cannot convert throws here, and nothing is added to the
                ' table. The Date, Double, Integer and Boolean parameters can never be Nothing, so
                ' this overload cannot leave those columns null. A Date passed as Nothing arrives
                ' as Date.MinValue (#1/1/0001#), a Boolean as False and a number as 0. Callers who
                ' need a null in such a column must change the returned row afterwards.
                rowOrderRow.ItemArray = columnValuesArray
                ' Rows.Add is where the table's constraints are checked. A duplicate primary key,
                ' or a null in a column that disallows nulls, throws here after the row was
                ' filled, and the row is not added. This is also the point at which the table
                ' raises its row-change notifications, so handlers only ever see the fully
                ' populated row.
                Me.Rows.Add(rowOrderRow)
                ' The returned row is the object now held in Rows and stays in the Added state
                ' until AcceptChanges runs. Changes made through the caller's reference therefore
                ' change the table row itself.
                Return rowOrderRow
            End Function

            ''' <summary>
            ''' The argument is matched against the single primary-key column, whichever column that
            ''' is. Example: with key values 5 and 9 present, FindByID(9) returns that row and
            ''' FindByID(7) returns Nothing.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public Function FindByID(ByVal ID As Integer) As OrderRow
                ' Find searches only by the table's primary key and throws
                ' MissingPrimaryKeyException if none is set. The one-element array assumes a
                ' single-column key, and a key made of more columns makes this call throw. When no
                ' row matches, Find returns Nothing, which the cast passes through, so callers
                ' must test for Nothing.
                Return CType(Me.Rows.Find(New Object() {ID}), OrderRow)
            End Function

            ''' <summary>
            ''' Implementing IEnumerable lets For Each run straight over the table. Declare the loop
            ''' variable As OrderRow so each item is cast as it is read.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                ' This enumerates Rows directly, so it also yields rows that are marked Deleted
                ' but not yet accepted. Reading a field of such a row throws
                ' DeletedRowInaccessibleException, so check RowState first. Items come back as
                ' Object and must be cast to OrderRow.
                Return Me.Rows.GetEnumerator
            End Function

            ''' <summary>
            ''' The override gives callers an OrderDataTable, so the typed column properties work on
            ''' the copy. The copy has the same columns and no rows.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Public Overrides Function Clone() As DataTable
                ' The base Clone copies the schema and no rows. It builds the new table through
                ' CreateInstance, so this cast holds only while CreateInstance returns an
                ' OrderDataTable.
                Dim cln As OrderDataTable = CType(MyBase.Clone, OrderDataTable)
                ' InitVars must run on the clone before it is handed out. The base Clone knows
                ' nothing of the column fields declared in this class, and every column property
                ' above reads only those fields.
                cln.InitVars()
                ' The clone belongs to no DataSet, so it can be added to another one or used on
                ' its own. Its column properties now return its own columns, not those of the
                ' table it came from.
                Return cln
            End Function

            ''' <summary>
            ''' This is Protected, so only this class, its subclasses and the base DataTable can
            ''' call it. A subclass of OrderDataTable that overrides it to return its own type still
            ''' passes the cast in Clone.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
            Protected Overrides Function CreateInstance() As DataTable
                ' The base DataTable calls this whenever it needs a fresh table of the same kind,
                ' as in Clone and Copy. Returning any other DataTable type would make the cast in
                ' Clone throw InvalidCastException.
                Return New OrderDataTable()
            End Function

        End Class

    End Class

End Namespace
