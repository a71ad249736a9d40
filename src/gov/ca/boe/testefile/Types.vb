Option Strict Off
Option Explicit On

Namespace gov.ca.boe.testefile
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class TransmitterIDType
        
        ''' <summary>
        ''' Transmitter identification: the kind of transmitter as an attribute, its ID as the element
        ''' text.
        ''' </summary>
        Private typeField As TypeOfTransmitter
        
        ''' <summary>
        ''' Written as the text of the element through the XmlText property below. A Nothing value
        ''' leaves the element with no text, while the type attribute is still written because an
        ''' enum field cannot be Nothing.
        ''' </summary>
        Private valueField As String
        
        ''' <summary>
        ''' XmlAttribute makes this an attribute of the element rather than a child element. There
        ''' is no matching Specified member, so a new instance writes the enum's default value even
        ''' if type was never set.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property type() As TypeOfTransmitter
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds the transmitter ID as text; this class applies no length or format check to it.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class TaxAreaCodeType
        
        ''' <summary>
        ''' Tax area code of a location: city, local (county) and district parts.
        ''' </summary>
        Private cityCodeField As String
        
        ''' <summary>
        ''' Codes are kept as strings, so leading zeros survive serialization. A code left as
        ''' Nothing is omitted from the XML rather than written empty.
        ''' </summary>
        Private localCodeField As String
        
        Private districtCodeField As String
        
        ''' <summary>
        ''' Properties serialize as child elements named after the property, in declaration order:
        ''' CityCode, LocalCode, DistrictCode. Reordering the properties changes the element order.
        ''' </summary>
        Public Property CityCode() As String
            Get
                Return Me.cityCodeField
            End Get
            Set
                Me.cityCodeField = value
            End Set
        End Property
        
        Public Property LocalCode() As String
            Get
                Return Me.localCodeField
            End Get
            Set
                Me.localCodeField = value
            End Set
        End Property
        
        Public Property DistrictCode() As String
            Get
                Return Me.districtCodeField
            End Get
            Set
                Me.districtCodeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class StateTaxPeriodType
        
        ''' <summary>
        ''' One column of Schedule T: the state tax of a part of the period with its own rate.
        ''' </summary>
        Private taxPeriodBeginDateField As String
        
        ''' <summary>
        ''' Dates are plain strings, so the serializer writes exactly what is set. No date parsing
        ''' or culture formatting happens, and the caller chooses the text format.
        ''' </summary>
        Private taxPeriodEndDateField As String
        
        ''' <summary>
        ''' Decimal members have no Specified companion, so they are written even when 0.
        ''' XmlSerializer formats them without regard to culture; for example, 1234.5 is written as
        ''' 1234.5 with a dot on any machine.
        ''' </summary>
        Private totalSalesAndPurchasesField As Decimal
        
        Private totalDeductionsField As Decimal
        
        Private transactionsSubjectToStateTaxField As Decimal
        
        ''' <summary>
        ''' The rate is stored as given, and StateTax is not computed from it. Every Decimal here is
        ''' an independent value that the caller must keep consistent.
        ''' </summary>
        Private stateTaxRateField As Decimal
        
        Private stateTaxField As Decimal
        
        ''' <summary>
        ''' TaxPeriodBeginDate and TaxPeriodEndDate mark the column's part of the period. They are
        ''' written first, in that order, before the amounts.
        ''' </summary>
        Public Property TaxPeriodBeginDate() As String
            Get
                Return Me.taxPeriodBeginDateField
            End Get
            Set
                Me.taxPeriodBeginDateField = value
            End Set
        End Property
        
        Public Property TaxPeriodEndDate() As String
            Get
                Return Me.taxPeriodEndDateField
            End Get
            Set
                Me.taxPeriodEndDateField = value
            End Set
        End Property
        
        Public Property TotalSalesAndPurchases() As Decimal
            Get
                Return Me.totalSalesAndPurchasesField
            End Get
            Set
                Me.totalSalesAndPurchasesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' TotalDeductions and TransactionsSubjectToStateTax are stored per column, not derived
        ''' from TotalSalesAndPurchases, and are written after it in declaration order.
        ''' </summary>
        Public Property TotalDeductions() As Decimal
            Get
                Return Me.totalDeductionsField
            End Get
            Set
                Me.totalDeductionsField = value
            End Set
        End Property
        
        Public Property TransactionsSubjectToStateTax() As Decimal
            Get
                Return Me.transactionsSubjectToStateTaxField
            End Get
            Set
                Me.transactionsSubjectToStateTaxField = value
            End Set
        End Property
        
        Public Property StateTaxRate() As Decimal
            Get
                Return Me.stateTaxRateField
            End Get
            Set
                Me.stateTaxRateField = value
            End Set
        End Property
        
        Public Property StateTax() As Decimal
            Get
                Return Me.stateTaxField
            End Get
            Set
                Me.stateTaxField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class DeductionType
        
        ''' <summary>
        ''' A deduction of lines 4 to 10(d): the line as the name attribute, the amount as the element
        ''' text.
        ''' </summary>
        Private nameField As StandardDeductionNames
        
        ''' <summary>
        ''' The amount is written as element text beside the name attribute. For example, a Value of
        ''' 150.25 is written as the text 150.25 of a Deduction element whose name attribute holds
        ''' the enum member's XML name.
        ''' </summary>
        Private valueField As Decimal
        
        ''' <summary>
        ''' The attribute is written using the enum's XML names. Because an enum always holds a
        ''' value, an unset name still appears as the enum's default.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property name() As StandardDeductionNames
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As Decimal
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class OtherDeductionType
        
        ''' <summary>
        ''' An other deduction of line 10(f), named like the worksheet's Other entries.
        ''' </summary>
        Private nameField As StandardOtherDeductionNames
        
        Private valueField As Decimal
        
        ''' <summary>
        ''' Same shape as DeductionType but keyed by StandardOtherDeductionNames, so a value of one
        ''' deduction enum cannot be given to the other kind of deduction.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property name() As StandardOtherDeductionNames
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As Decimal
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SalesTaxReturnType
        
        ''' <summary>
        ''' The amounts of the return (BOE-401-A, -EZ, -GS; the BOE-501-TK fee in its last two members).
        ''' Every amount is a Decimal with no Specified flag, so each is always written; an unused line
        ''' is 0.
        ''' </summary>
        Private totalSalesField As Decimal
        
        ''' <summary>
        ''' The class only carries values and computes no line from another. Totals such as
        ''' TotalSalesAndPurchases, TotalDeductions and TotalAmountDue hold whatever the caller
        ''' sets.
        ''' </summary>
        Private purchasesSubjectToUseTaxField As Decimal
        
        Private totalSalesAndPurchasesField As Decimal
        
        ''' <summary>
        ''' Deduction array: Nothing or an empty array writes no Deduction elements, and each entry
        ''' becomes one element with no wrapper.
        ''' </summary>
        Private deductionField() As DeductionType
        
        Private otherDeductionField() As OtherDeductionType
        
        ''' <summary>
        ''' Written after all OtherDeduction elements and before TotalDeductions, because the
        ''' declaration order places it there.
        ''' </summary>
        Private partialStateTaxExemptionField As Decimal
        
        Private totalDeductionsField As Decimal
        
        Private transactionsSubjectToStateTaxField As Decimal
        
        Private dieselTransactionsField As Decimal
        
        Private localTaxField As Decimal
        
        Private districtTaxField As Decimal
        
        Private totalTaxField As Decimal
        
        Private fuelTaxPrepaidField As Decimal
        
        Private netTaxField As Decimal
        
        Private prepaymentsField As Decimal
        
        Private remainingTaxField As Decimal
        
        Private penaltyField As Decimal
        
        Private interestField As Decimal
        
        Private totalAmountDueField As Decimal
        
        Private storageTankGallonsField As Decimal
        
        Private storageTankFeeField As Decimal
        
        ''' <summary>
        ''' Amount properties serialize as elements named exactly like the property, in the
        ''' namespace from the class's XmlType attribute, so renaming a property also renames its
        ''' element.
        ''' </summary>
        Public Property TotalSales() As Decimal
            Get
                Return Me.totalSalesField
            End Get
            Set
                Me.totalSalesField = value
            End Set
        End Property
        
        Public Property PurchasesSubjectToUseTax() As Decimal
            Get
                Return Me.purchasesSubjectToUseTaxField
            End Get
            Set
                Me.purchasesSubjectToUseTaxField = value
            End Set
        End Property
        
        Public Property TotalSalesAndPurchases() As Decimal
            Get
                Return Me.totalSalesAndPurchasesField
            End Get
            Set
                Me.totalSalesAndPurchasesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement on an array flattens it: each item is written as a sibling Deduction element
        ''' between TotalSalesAndPurchases and OtherDeduction, with no wrapper. Two entries with the
        ''' same name are both written, because nothing here merges them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Deduction")>  _
        Public Property Deduction() As DeductionType()
            Get
                Return Me.deductionField
            End Get
            Set
                Me.deductionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' All OtherDeduction items follow all Deduction items in the output, because properties
        ''' serialize in declaration order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("OtherDeduction")>  _
        Public Property OtherDeduction() As OtherDeductionType()
            Get
                Return Me.otherDeductionField
            End Get
            Set
                Me.otherDeductionField = value
            End Set
        End Property
        
        Public Property PartialStateTaxExemption() As Decimal
            Get
                Return Me.partialStateTaxExemptionField
            End Get
            Set
                Me.partialStateTaxExemptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Not summed from Deduction or OtherDeduction. The stored value is written unchanged, so
        ''' changing an array later leaves this total stale.
        ''' </summary>
        Public Property TotalDeductions() As Decimal
            Get
                Return Me.totalDeductionsField
            End Get
            Set
                Me.totalDeductionsField = value
            End Set
        End Property
        
        Public Property TransactionsSubjectToStateTax() As Decimal
            Get
                Return Me.transactionsSubjectToStateTaxField
            End Get
            Set
                Me.transactionsSubjectToStateTaxField = value
            End Set
        End Property
        
        Public Property DieselTransactions() As Decimal
            Get
                Return Me.dieselTransactionsField
            End Get
            Set
                Me.dieselTransactionsField = value
            End Set
        End Property
        
        Public Property LocalTax() As Decimal
            Get
                Return Me.localTaxField
            End Get
            Set
                Me.localTaxField = value
            End Set
        End Property
        
        Public Property DistrictTax() As Decimal
            Get
                Return Me.districtTaxField
            End Get
            Set
                Me.districtTaxField = value
            End Set
        End Property
        
        ''' <summary>
        ''' TotalTax is not derived from LocalTax, DistrictTax or any other amount in this class.
        ''' </summary>
        Public Property TotalTax() As Decimal
            Get
                Return Me.totalTaxField
            End Get
            Set
                Me.totalTaxField = value
            End Set
        End Property
        
        Public Property FuelTaxPrepaid() As Decimal
            Get
                Return Me.fuelTaxPrepaidField
            End Get
            Set
                Me.fuelTaxPrepaidField = value
            End Set
        End Property
        
        ''' <summary>
        ''' NetTax, Prepayments and RemainingTax are each set separately; no property here computes
        ''' one from the others.
        ''' </summary>
        Public Property NetTax() As Decimal
            Get
                Return Me.netTaxField
            End Get
            Set
                Me.netTaxField = value
            End Set
        End Property
        
        Public Property Prepayments() As Decimal
            Get
                Return Me.prepaymentsField
            End Get
            Set
                Me.prepaymentsField = value
            End Set
        End Property
        
        Public Property RemainingTax() As Decimal
            Get
                Return Me.remainingTaxField
            End Get
            Set
                Me.remainingTaxField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Penalty and Interest default to 0 and are always sent. An absent charge is expressed as
        ''' 0, never by leaving the element out.
        ''' </summary>
        Public Property Penalty() As Decimal
            Get
                Return Me.penaltyField
            End Get
            Set
                Me.penaltyField = value
            End Set
        End Property
        
        Public Property Interest() As Decimal
            Get
                Return Me.interestField
            End Get
            Set
                Me.interestField = value
            End Set
        End Property
        
        ''' <summary>
        ''' TotalAmountDue is written as set; this class neither rejects nor changes a negative
        ''' value.
        ''' </summary>
        Public Property TotalAmountDue() As Decimal
            Get
                Return Me.totalAmountDueField
            End Get
            Set
                Me.totalAmountDueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gallons are held as a Decimal, so a fractional figure such as 1500.5 is kept exactly,
        ''' without binary floating-point error.
        ''' </summary>
        Public Property StorageTankGallons() As Decimal
            Get
                Return Me.storageTankGallonsField
            End Get
            Set
                Me.storageTankGallonsField = value
            End Set
        End Property
        
        Public Property StorageTankFee() As Decimal
            Get
                Return Me.storageTankFeeField
            End Get
            Set
                Me.storageTankFeeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SUTScheduleAType
        
        ''' <summary>
        ''' Schedule A: the district taxes, one District element per district.
        ''' </summary>
        Private districtField() As SUTScheduleADistrictType
        
        ''' <summary>
        ''' Totals are not recomputed from District. With two districts whose TaxableAmount is 1000
        ''' and 500, the serializer writes whatever TotalTaxableAmount holds, so the caller must set
        ''' 1500 itself.
        ''' </summary>
        Private totalTaxableAmountField As Decimal
        
        Private totalDistrictTaxField As Decimal
        
        ''' <summary>
        ''' Each district becomes a sibling District element. Nothing writes none, which leaves only
        ''' the two totals.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("District")>  _
        Public Property District() As SUTScheduleADistrictType()
            Get
                Return Me.districtField
            End Get
            Set
                Me.districtField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The two Schedule A totals are written after all District elements, TotalTaxableAmount
        ''' first.
        ''' </summary>
        Public Property TotalTaxableAmount() As Decimal
            Get
                Return Me.totalTaxableAmountField
            End Get
            Set
                Me.totalTaxableAmountField = value
            End Set
        End Property
        
        Public Property TotalDistrictTax() As Decimal
            Get
                Return Me.totalDistrictTaxField
            End Get
            Set
                Me.totalDistrictTaxField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SUTScheduleADistrictType
        
        ''' <summary>
        ''' One row of Schedule A, written as a District element by SUTScheduleAType: name, tax area
        ''' code, rate, taxable amount and tax, in that order.
        ''' </summary>
        Private districtNameField As String
        
        ''' <summary>
        ''' Nested TaxAreaCodeType, written as a child element that contains CityCode, LocalCode and
        ''' DistrictCode. If it is left as Nothing, the TaxAreaCode element is omitted entirely.
        ''' </summary>
        Private taxAreaCodeField As TaxAreaCodeType
        
        ''' <summary>
        ''' The rate is stored exactly as a Decimal, so 0.0025 is written as 0.0025. DistrictTax is
        ''' not derived from it or from TaxableAmount.
        ''' </summary>
        Private taxRateField As Decimal
        
        Private taxableAmountField As Decimal
        
        Private districtTaxField As Decimal
        
        Public Property DistrictName() As String
            Get
                Return Me.districtNameField
            End Get
            Set
                Me.districtNameField = value
            End Set
        End Property
        
        Public Property TaxAreaCode() As TaxAreaCodeType
            Get
                Return Me.taxAreaCodeField
            End Get
            Set
                Me.taxAreaCodeField = value
            End Set
        End Property
        
        Public Property TaxRate() As Decimal
            Get
                Return Me.taxRateField
            End Get
            Set
                Me.taxRateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' TaxableAmount and DistrictTax close the District element in this order. No rounding is
        ''' applied, so 12.345 is written as 12.345, and any rounding to cents is left to the
        ''' caller.
        ''' </summary>
        Public Property TaxableAmount() As Decimal
            Get
                Return Me.taxableAmountField
            End Get
            Set
                Me.taxableAmountField = value
            End Set
        End Property
        
        Public Property DistrictTax() As Decimal
            Get
                Return Me.districtTaxField
            End Get
            Set
                Me.districtTaxField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SUTScheduleBType
        
        ''' <summary>
        ''' Schedule B: the local tax spread over counties, and the part not placed on a county.
        ''' </summary>
        Private countyField() As SUTScheduleBCountyType
        
        ''' <summary>
        ''' Nothing here adds up the County amounts or combines TotalCountyAmount and
        ''' UnallocatedAmount into TotalAmount; all three hold only what the caller assigns.
        ''' </summary>
        Private totalCountyAmountField As Decimal
        
        Private unallocatedAmountField As Decimal
        
        Private totalAmountField As Decimal
        
        ''' <summary>
        ''' One County element is written per array item, before the three amounts. Nothing or an
        ''' empty array writes no County elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("County")>  _
        Public Property County() As SUTScheduleBCountyType()
            Get
                Return Me.countyField
            End Get
            Set
                Me.countyField = value
            End Set
        End Property
        
        Public Property TotalCountyAmount() As Decimal
            Get
                Return Me.totalCountyAmountField
            End Get
            Set
                Me.totalCountyAmountField = value
            End Set
        End Property
        
        Public Property UnallocatedAmount() As Decimal
            Get
                Return Me.unallocatedAmountField
            End Get
            Set
                Me.unallocatedAmountField = value
            End Set
        End Property
        
        Public Property TotalAmount() As Decimal
            Get
                Return Me.totalAmountField
            End Get
            Set
                Me.totalAmountField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SUTScheduleBCountyType
        
        ''' <summary>
        ''' One county line of Schedule B, written as a County element: its name, its code as a
        ''' string so leading zeros stay, and its amount.
        ''' </summary>
        Private countyNameField As String
        
        Private countyCodeField As String
        
        Private amountField As Decimal
        
        Public Property CountyName() As String
            Get
                Return Me.countyNameField
            End Get
            Set
                Me.countyNameField = value
            End Set
        End Property
        
        Public Property CountyCode() As String
            Get
                Return Me.countyCodeField
            End Get
            Set
                Me.countyCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Amount is written after CountyName and CountyCode. As a plain Decimal, it is written as
        ''' 0 for a listed county that has no amount set.
        ''' </summary>
        Public Property Amount() As Decimal
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SUTScheduleCType
        
        ''' <summary>
        ''' Schedule C: the sales of each sub-outlet.
        ''' </summary>
        Private subLocationField() As SUTScheduleCSubLocationType
        
        ''' <summary>
        ''' A stored total, not the sum of the SubLocation amounts; the caller must keep it in step
        ''' with the array.
        ''' </summary>
        Private totalAmountField As Decimal
        
        ''' <summary>
        ''' Items are typed SUTScheduleCSubLocationType, so each SubLocation element carries the
        ''' base members plus Amount. Plain SubLocationType objects cannot be placed in this array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SubLocation")>  _
        Public Property SubLocation() As SUTScheduleCSubLocationType()
            Get
                Return Me.subLocationField
            End Get
            Set
                Me.subLocationField = value
            End Set
        End Property
        
        Public Property TotalAmount() As Decimal
            Get
                Return Me.totalAmountField
            End Get
            Set
                Me.totalAmountField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SubLocationType
        
        ''' <summary>
        ''' A sub-outlet of an account, as the sub-locations answer lists it.
        ''' </summary>
        Private subOutletNumberField As String
        
        ''' <summary>
        ''' Address and TaxAreaCode are nested objects written as child elements; a Nothing
        ''' reference leaves its element out.
        ''' </summary>
        Private addressField As CAAddressType
        
        Private taxAreaCodeField As TaxAreaCodeType
        
        ''' <summary>
        ''' SubOutletNumber is a string, so a number taken from a sub-locations answer can be copied
        ''' into a Schedule C entry unchanged.
        ''' </summary>
        Public Property SubOutletNumber() As String
            Get
                Return Me.subOutletNumberField
            End Get
            Set
                Me.subOutletNumberField = value
            End Set
        End Property
        
        Public Property Address() As CAAddressType
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same TaxAreaCodeType as in Schedule A, so codes read from a sub-locations answer can
        ''' be reused in a District entry.
        ''' </summary>
        Public Property TaxAreaCode() As TaxAreaCodeType
            Get
                Return Me.taxAreaCodeField
            End Get
            Set
                Me.taxAreaCodeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SUTScheduleCSubLocationType
        Inherits SubLocationType
        
        ''' <summary>
        ''' A sub-outlet on Schedule C: the inherited members first, then its amount.
        ''' </summary>
        Private amountField As Decimal
        
        ''' <summary>
        ''' Because this type derives from SubLocationType, an instance can be filled from a
        ''' sub-locations answer by copying SubOutletNumber, Address and TaxAreaCode and then
        ''' setting Amount.
        ''' </summary>
        Public Property Amount() As Decimal
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class PreparerInformationType
        
        ''' <summary>
        ''' The kind of preparer is written as a type attribute, followed by Name, FirmName,
        ''' PhoneNumber and EmailAddress as child elements. Each string left as Nothing is omitted,
        ''' but type is always written.
        ''' </summary>
        Private typeField As TypeOfPreparer
        
        Private nameField As String
        
        Private firmNameField As String
        
        Private phoneNumberField As String
        
        Private emailAddressField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property type() As TypeOfPreparer
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property FirmName() As String
            Get
                Return Me.firmNameField
            End Get
            Set
                Me.firmNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Phone and e-mail are free text; this class applies no format check to them.
        ''' </summary>
        Public Property PhoneNumber() As String
            Get
                Return Me.phoneNumberField
            End Get
            Set
                Me.phoneNumberField = value
            End Set
        End Property
        
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class ContactType
        
        ''' <summary>
        ''' Same shape as PreparerInformationType but without FirmName and keyed by TypeOfContact.
        ''' The two types are separate, so one object cannot serve as both.
        ''' </summary>
        Private typeField As TypeOfContact
        
        Private nameField As String
        
        Private phoneNumberField As String
        
        Private emailAddressField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property type() As TypeOfContact
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property PhoneNumber() As String
            Get
                Return Me.phoneNumberField
            End Get
            Set
                Me.phoneNumberField = value
            End Set
        End Property
        
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SubLocationsRequestType
        
        ''' <summary>
        ''' The only request member. The account number is sent as text, and Nothing leaves the
        ''' element out, which produces an empty request element.
        ''' </summary>
        Private accountNumberField As String
        
        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SubLocationResponseType
        
        ''' <summary>
        ''' Sub-locations of an account, or the errors and messages when it has none to give.
        ''' </summary>
        Private accountNumberField As String
        
        ''' <summary>
        ''' When the answer is read, the serializer fills these arrays from repeated SubLocation,
        ''' Message and Error elements. An array may be Nothing rather than empty when no element of
        ''' that kind came back, so check for Nothing before looping.
        ''' </summary>
        Private subLocationField() As SubLocationType
        
        ''' <summary>
        ''' Messages are plain strings, one per Message element, in the order received.
        ''' </summary>
        Private messageField() As String
        
        Private errorField() As ErrorGroupType
        
        ''' <summary>
        ''' AccountNumber is the first element of the answer, ahead of the repeated SubLocation
        ''' items.
        ''' </summary>
        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are read as SubLocationType, so they carry no Amount; that member exists only on
        ''' the Schedule C subtype.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SubLocation")>  _
        Public Property SubLocation() As SubLocationType()
            Get
                Return Me.subLocationField
            End Get
            Set
                Me.subLocationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("Message")>  _
        Public Property Message() As String()
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Error is a Visual Basic keyword, so the property name is bracketed; the XmlElement
        ''' attribute still maps it to the element name Error.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Error")>  _
        Public Property [Error]() As ErrorGroupType()
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
    End Class
End Namespace
