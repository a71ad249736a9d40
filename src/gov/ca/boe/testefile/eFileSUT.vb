' Holds the data objects that XmlSerializer turns into and reads back from XML messages for tax
' filing: requests for an account's eligibility or for one filing period, the matching responses,
' a filing response, prepayment credits and payment details. Every class is private fields behind
' plain get/set properties with no logic, so all rules about which elements appear, their names
' and their nesting come from the serialization attributes. Responses share the same parts: a
' TaxpayerType with a nested CAAddressType, repeated ErrorGroupType errors, free-text messages and
' a BOEUseType block of transmission data. Optional value-typed members are paired with an ignored
' Boolean XxxSpecified flag that decides whether the element is written at all.
Imports System.Xml
Namespace gov.ca.boe.testefile

''' <summary>
''' Fields of a filing-period response: who the taxpayer is, the account's program and type codes,
''' the period as a SUTEFormType, and the messages and errors. XmlType places the type in the
''' namespace given in the attribute, DebuggerStepThrough makes the debugger step over these
''' accessors, and Serializable also allows runtime binary serialization.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class FilingPeriodResponseType

    ''' <summary>
    ''' A nested object; when it is Nothing the serializer writes no Taxpayer element, so a reader
    ''' must allow for Nothing.
    ''' </summary>
    Private taxpayerField As TaxpayerType

    Private accountNumberField As String

    Private taxProgramField As String

    Private taxTypeField As String

    Private taxTypeIndicatorField As String

    Private districtOfficeCodeField As String

    ''' <summary>
    ''' Written only when basisFieldSpecified is True; setting Basis alone leaves it out of the XML.
    ''' On reading, the serializer sets the flag to True when a Basis element is present.
    ''' </summary>
    Private basisField As SUTBasisValues

    Private basisFieldSpecified As Boolean

    ''' <summary>
    ''' Same optional pairing as Basis: the value is written only while eFTIndicatorFieldSpecified
    ''' is True.
    ''' </summary>
    Private eFTIndicatorField As EFTIndicatorType

    Private eFTIndicatorFieldSpecified As Boolean

    Private typeOfEFTField As String

    ''' <summary>
    ''' Typed as the derived SUTEFormType, so this element carries the BaseEFormType members
    ''' followed by the SUT-specific ones.
    ''' </summary>
    Private requestedPeriodField As SUTEFormType

    Private bOEPhoneNumberField As String

    ''' <summary>
    ''' The array is stored by reference, so a caller that changes its own array after setting
    ''' Message also changes what is serialized.
    ''' </summary>
    Private messageField() As String

    Private errorField() As ErrorGroupType

    ''' <summary>
    ''' A single string, separate from the Error array; nothing here requires either one when the
    ''' other is set.
    ''' </summary>
    Private systemErrorMessageField As String

    Private bOEUseField As BOEUseType

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property Taxpayer() As TaxpayerType
        Get
            Return Me.taxpayerField
        End Get
        Set(ByVal value As TaxpayerType)
            Me.taxpayerField = value
        End Set
    End Property

    Public Property AccountNumber() As String
        Get
            Return Me.accountNumberField
        End Get
        Set(ByVal value As String)
            Me.accountNumberField = value
        End Set
    End Property

    Public Property TaxProgram() As String
        Get
            Return Me.taxProgramField
        End Get
        Set(ByVal value As String)
            Me.taxProgramField = value
        End Set
    End Property

    Public Property TaxType() As String
        Get
            Return Me.taxTypeField
        End Get
        Set(ByVal value As String)
            Me.taxTypeField = value
        End Set
    End Property

    Public Property TaxTypeIndicator() As String
        Get
            Return Me.taxTypeIndicatorField
        End Get
        Set(ByVal value As String)
            Me.taxTypeIndicatorField = value
        End Set
    End Property

    Public Property DistrictOfficeCode() As String
        Get
            Return Me.districtOfficeCodeField
        End Get
        Set(ByVal value As String)
            Me.districtOfficeCodeField = value
        End Set
    End Property

    Public Property Basis() As SUTBasisValues
        Get
            Return Me.basisField
        End Get
        Set(ByVal value As SUTBasisValues)
            Me.basisField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML; the serializer links it to Basis only by the
    ''' name Basis plus Specified, so renaming either property breaks the pairing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property BasisSpecified() As Boolean
        Get
            Return Me.basisFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.basisFieldSpecified = value
        End Set
    End Property

    Public Property EFTIndicator() As EFTIndicatorType
        Get
            Return Me.eFTIndicatorField
        End Get
        Set(ByVal value As EFTIndicatorType)
            Me.eFTIndicatorField = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set to True together with EFTIndicator, or the indicator is silently dropped when
    ''' serializing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EFTIndicatorSpecified() As Boolean
        Get
            Return Me.eFTIndicatorFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.eFTIndicatorFieldSpecified = value
        End Set
    End Property

    Public Property TypeOfEFT() As String
        Get
            Return Me.typeOfEFTField
        End Get
        Set(ByVal value As String)
            Me.typeOfEFTField = value
        End Set
    End Property

    ''' <summary>
    ''' Replacing this object swaps every period field at once; no copy is made of the object passed
    ''' in.
    ''' </summary>
    Public Property RequestedPeriod() As SUTEFormType
        Get
            Return Me.requestedPeriodField
        End Get
        Set(ByVal value As SUTEFormType)
            Me.requestedPeriodField = value
        End Set
    End Property

    Public Property BOEPhoneNumber() As String
        Get
            Return Me.bOEPhoneNumberField
        End Get
        Set(ByVal value As String)
            Me.bOEPhoneNumberField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlElement with the name Message flattens the array: each string becomes its own Message
    ''' element directly under the response, with no wrapper element, and a Nothing or empty array
    ''' writes none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Message")> _
    Public Property Message() As String()
        Get
            Return Me.messageField
        End Get
        Set(ByVal value As String())
            Me.messageField = value
        End Set
    End Property

    ''' <summary>
    ''' Brackets are needed because Error is a Visual Basic keyword; the XML element is still named
    ''' Error and repeats once per array entry.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Error")> _
    Public Property [Error]() As ErrorGroupType()
        Get
            Return Me.errorField
        End Get
        Set(ByVal value As ErrorGroupType())
            Me.errorField = value
        End Set
    End Property

    Public Property SystemErrorMessage() As String
        Get
            Return Me.systemErrorMessageField
        End Get
        Set(ByVal value As String)
            Me.systemErrorMessageField = value
        End Set
    End Property

    ''' <summary>
    ''' Nested transmission details; left out of the XML when Nothing.
    ''' </summary>
    Public Property BOEUse() As BOEUseType
        Get
            Return Me.bOEUseField
        End Get
        Set(ByVal value As BOEUseType)
            Me.bOEUseField = value
        End Set
    End Property
End Class

''' <summary>
''' Name, doing-business-as name and a nested address, used by both FilingPeriodResponseType and
''' AccountEligibilityResponseType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class TaxpayerType

    Private nameField As String

    Private dBANameField As String

    ''' <summary>
    ''' When Nothing, no Address element is written; when present, its own optional members follow
    ''' the same Nothing-means-omitted rule.
    ''' </summary>
    Private addressField As CAAddressType

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    Public Property DBAName() As String
        Get
            Return Me.dBANameField
        End Get
        Set(ByVal value As String)
            Me.dBANameField = value
        End Set
    End Property

    Public Property Address() As CAAddressType
        Get
            Return Me.addressField
        End Get
        Set(ByVal value As CAAddressType)
            Me.addressField = value
        End Set
    End Property
End Class

''' <summary>
''' State is optional through StateSpecified, while Province, ZIPCode, PostalCode and Country are
''' plain strings; nothing here checks that only one of State or Province, or of ZIPCode or
''' PostalCode, is filled.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class CAAddressType

    Private addressLine1Field As String

    Private addressLine2Field As String

    Private inCareOfNameField As String

    Private cityField As String

    ''' <summary>
    ''' Written only while stateFieldSpecified is True, so an address with State set but the flag
    ''' False serializes with no State element.
    ''' </summary>
    Private stateField As StateType

    Private stateFieldSpecified As Boolean

    Private provinceField As String

    Private zIPCodeField As String

    Private postalCodeField As String

    Private countryField As String

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property AddressLine1() As String
        Get
            Return Me.addressLine1Field
        End Get
        Set(ByVal value As String)
            Me.addressLine1Field = value
        End Set
    End Property

    Public Property AddressLine2() As String
        Get
            Return Me.addressLine2Field
        End Get
        Set(ByVal value As String)
            Me.addressLine2Field = value
        End Set
    End Property

    Public Property InCareOfName() As String
        Get
            Return Me.inCareOfNameField
        End Get
        Set(ByVal value As String)
            Me.inCareOfNameField = value
        End Set
    End Property

    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set(ByVal value As String)
            Me.cityField = value
        End Set
    End Property

    Public Property State() As StateType
        Get
            Return Me.stateField
        End Get
        Set(ByVal value As StateType)
            Me.stateField = value
        End Set
    End Property

    ''' <summary>
    ''' Setting State does not set this flag; both must be set for the state to reach the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property StateSpecified() As Boolean
        Get
            Return Me.stateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.stateFieldSpecified = value
        End Set
    End Property

    Public Property Province() As String
        Get
            Return Me.provinceField
        End Get
        Set(ByVal value As String)
            Me.provinceField = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as text, so a code such as "01234" keeps its leading zero and any ZIP+4 dash; a numeric
    ''' type would turn it into 1234.
    ''' </summary>
    Public Property ZIPCode() As String
        Get
            Return Me.zIPCodeField
        End Get
        Set(ByVal value As String)
            Me.zIPCodeField = value
        End Set
    End Property

    Public Property PostalCode() As String
        Get
            Return Me.postalCodeField
        End Get
        Set(ByVal value As String)
            Me.postalCodeField = value
        End Set
    End Property

    Public Property Country() As String
        Get
            Return Me.countryField
        End Get
        Set(ByVal value As String)
            Me.countryField = value
        End Set
    End Property
End Class

''' <summary>
''' One code and message pair; responses carry zero or more of these as repeated Error elements.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class ErrorGroupType

    ''' <summary>
    ''' Held as text, so codes are compared as strings and leading zeros are kept.
    ''' </summary>
    Private errorCodeField As String

    Private errorMessageField As String

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property ErrorCode() As String
        Get
            Return Me.errorCodeField
        End Get
        Set(ByVal value As String)
            Me.errorCodeField = value
        End Set
    End Property

    Public Property ErrorMessage() As String
        Get
            Return Me.errorMessageField
        End Get
        Set(ByVal value As String)
            Me.errorMessageField = value
        End Set
    End Property
End Class

''' <summary>
''' Fields of a filing response: the transaction and confirmation identifiers plus account, form and
''' period, followed by the same Message, Error, SystemErrorMessage and BOEUse members as
''' FilingPeriodResponseType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class SUTEFilingResponseType

    Private filingTransactionIDField As String

    ''' <summary>
    ''' A separate field from BOEUseType.ConfirmationID; nothing here keeps the two equal.
    ''' </summary>
    Private confirmationIDField As String

    Private accountNumberField As String

    Private taxProgramField As String

    Private taxTypeField As String

    Private formIDField As String

    ''' <summary>
    ''' Dates are held as text and never parsed here, so comparing two of them compares strings, not
    ''' dates.
    ''' </summary>
    Private taxPeriodBeginDateField As String

    Private taxPeriodEndDateField As String

    Private bOEPhoneNumberField As String

    Private messageField() As String

    Private errorField() As ErrorGroupType

    Private systemErrorMessageField As String

    Private bOEUseField As BOEUseType

    ''' <summary>
    ''' Every field is reference-typed, so a new instance has all members Nothing and none has a
    ''' Specified flag.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property FilingTransactionID() As String
        Get
            Return Me.filingTransactionIDField
        End Get
        Set(ByVal value As String)
            Me.filingTransactionIDField = value
        End Set
    End Property

    Public Property ConfirmationID() As String
        Get
            Return Me.confirmationIDField
        End Get
        Set(ByVal value As String)
            Me.confirmationIDField = value
        End Set
    End Property

    Public Property AccountNumber() As String
        Get
            Return Me.accountNumberField
        End Get
        Set(ByVal value As String)
            Me.accountNumberField = value
        End Set
    End Property

    Public Property TaxProgram() As String
        Get
            Return Me.taxProgramField
        End Get
        Set(ByVal value As String)
            Me.taxProgramField = value
        End Set
    End Property

    Public Property TaxType() As String
        Get
            Return Me.taxTypeField
        End Get
        Set(ByVal value As String)
            Me.taxTypeField = value
        End Set
    End Property

    Public Property FormID() As String
        Get
            Return Me.formIDField
        End Get
        Set(ByVal value As String)
            Me.formIDField = value
        End Set
    End Property

    Public Property TaxPeriodBeginDate() As String
        Get
            Return Me.taxPeriodBeginDateField
        End Get
        Set(ByVal value As String)
            Me.taxPeriodBeginDateField = value
        End Set
    End Property

    Public Property TaxPeriodEndDate() As String
        Get
            Return Me.taxPeriodEndDateField
        End Get
        Set(ByVal value As String)
            Me.taxPeriodEndDateField = value
        End Set
    End Property

    Public Property BOEPhoneNumber() As String
        Get
            Return Me.bOEPhoneNumberField
        End Get
        Set(ByVal value As String)
            Me.bOEPhoneNumberField = value
        End Set
    End Property

    ''' <summary>
    ''' Flattened into repeated Message elements with no wrapper, as in FilingPeriodResponseType.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Message")> _
    Public Property Message() As String()
        Get
            Return Me.messageField
        End Get
        Set(ByVal value As String())
            Me.messageField = value
        End Set
    End Property

    ''' <summary>
    ''' Repeated Error elements; a Nothing array and an empty array both produce none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Error")> _
    Public Property [Error]() As ErrorGroupType()
        Get
            Return Me.errorField
        End Get
        Set(ByVal value As ErrorGroupType())
            Me.errorField = value
        End Set
    End Property

    Public Property SystemErrorMessage() As String
        Get
            Return Me.systemErrorMessageField
        End Get
        Set(ByVal value As String)
            Me.systemErrorMessageField = value
        End Set
    End Property

    Public Property BOEUse() As BOEUseType
        Get
            Return Me.bOEUseField
        End Get
        Set(ByVal value As BOEUseType)
            Me.bOEUseField = value
        End Set
    End Property
End Class

''' <summary>
''' XmlInclude registers SUTEFormType, so a serializer built for this base type can write and read
''' the derived class, marking such elements with xsi:type.
''' </summary>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(SUTEFormType)), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class BaseEFormType

    ''' <summary>
    ''' Identifies the electronic form; FormType carries the same ID and version pair for each paper
    ''' form.
    ''' </summary>
    Private formIDField As String

    Private formVersionField As String

    Private taxPeriodBeginDateField As String

    Private taxPeriodEndDateField As String

    ''' <summary>
    ''' TaxPeriodDueDate and FilingPeriodDueDate are independent strings; nothing here derives one
    ''' from the other or orders them.
    ''' </summary>
    Private taxPeriodDueDateField As String

    Private filingPeriodDueDateField As String

    ''' <summary>
    ''' Zero or more paper forms, written as repeated PaperForm elements.
    ''' </summary>
    Private paperFormField() As FormType

    Private batchCodeField As String

    ''' <summary>
    ''' Kept as text so leading zeros and a dash in the ZIP+4 value survive.
    ''' </summary>
    Private bOEPaymentZipPlusFourField As String

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property FormID() As String
        Get
            Return Me.formIDField
        End Get
        Set(ByVal value As String)
            Me.formIDField = value
        End Set
    End Property

    Public Property FormVersion() As String
        Get
            Return Me.formVersionField
        End Get
        Set(ByVal value As String)
            Me.formVersionField = value
        End Set
    End Property

    Public Property TaxPeriodBeginDate() As String
        Get
            Return Me.taxPeriodBeginDateField
        End Get
        Set(ByVal value As String)
            Me.taxPeriodBeginDateField = value
        End Set
    End Property

    Public Property TaxPeriodEndDate() As String
        Get
            Return Me.taxPeriodEndDateField
        End Get
        Set(ByVal value As String)
            Me.taxPeriodEndDateField = value
        End Set
    End Property

    Public Property TaxPeriodDueDate() As String
        Get
            Return Me.taxPeriodDueDateField
        End Get
        Set(ByVal value As String)
            Me.taxPeriodDueDateField = value
        End Set
    End Property

    Public Property FilingPeriodDueDate() As String
        Get
            Return Me.filingPeriodDueDateField
        End Get
        Set(ByVal value As String)
            Me.filingPeriodDueDateField = value
        End Set
    End Property

    ''' <summary>
    ''' Flattens the array into PaperForm elements directly inside this element; Nothing or empty
    ''' writes none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("PaperForm")> _
    Public Property PaperForm() As FormType()
        Get
            Return Me.paperFormField
        End Get
        Set(ByVal value As FormType())
            Me.paperFormField = value
        End Set
    End Property

    Public Property BatchCode() As String
        Get
            Return Me.batchCodeField
        End Get
        Set(ByVal value As String)
            Me.batchCodeField = value
        End Set
    End Property

    Public Property BOEPaymentZipPlusFour() As String
        Get
            Return Me.bOEPaymentZipPlusFourField
        End Get
        Set(ByVal value As String)
            Me.bOEPaymentZipPlusFourField = value
        End Set
    End Property
End Class

''' <summary>
''' An ID and version pair, used in the PaperForm arrays of BaseEFormType and
''' EligibleFilingPeriodType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class FormType

    Private formIDField As String

    Private formVersionField As String

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property FormID() As String
        Get
            Return Me.formIDField
        End Get
        Set(ByVal value As String)
            Me.formIDField = value
        End Set
    End Property

    Public Property FormVersion() As String
        Get
            Return Me.formVersionField
        End Get
        Set(ByVal value As String)
            Me.formVersionField = value
        End Set
    End Property
End Class

''' <summary>
''' Extends BaseEFormType; when serialized, the inherited members are written before these four.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class SUTEFormType
    Inherits BaseEFormType

    ''' <summary>
    ''' A count held as text; nothing here parses it or checks it against PrepayRequirementNumber.
    ''' </summary>
    Private numberOfPrepayRequirementsField As String

    Private prepayRequirementNumberField As String

    ''' <summary>
    ''' A nested object; omitted from the XML when Nothing.
    ''' </summary>
    Private taxAreaCodeField As TaxAreaCodeType

    Private filingYearQuarterField As String

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        ' MyBase.New runs the BaseEFormType constructor first, so the inherited fields also start
        ' as Nothing.
        MyBase.New()
    End Sub

    Public Property NumberOfPrepayRequirements() As String
        Get
            Return Me.numberOfPrepayRequirementsField
        End Get
        Set(ByVal value As String)
            Me.numberOfPrepayRequirementsField = value
        End Set
    End Property

    Public Property PrepayRequirementNumber() As String
        Get
            Return Me.prepayRequirementNumberField
        End Get
        Set(ByVal value As String)
            Me.prepayRequirementNumberField = value
        End Set
    End Property

    Public Property TaxAreaCode() As TaxAreaCodeType
        Get
            Return Me.taxAreaCodeField
        End Get
        Set(ByVal value As TaxAreaCodeType)
            Me.taxAreaCodeField = value
        End Set
    End Property

    Public Property FilingYearQuarter() As String
        Get
            Return Me.filingYearQuarterField
        End Get
        Set(ByVal value As String)
            Me.filingYearQuarterField = value
        End Set
    End Property
End Class

''' <summary>
''' One prepayment: which requirement it meets, the amount, any prior-period credits and an optional
''' penalty.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class SUTPrepaymentType

    Private prepayRequirementNumberField As String

    ''' <summary>
    ''' The amount is a String mapped to the XML Schema integer type, while Penalty below is a
    ''' Decimal; the two need different handling when totalled.
    ''' </summary>
    Private amountField As String

    Private priorPeriodCreditField() As PriorPeriodCreditType

    ''' <summary>
    ''' Written only while penaltyFieldSpecified is True; a penalty of 0 with the flag set is
    ''' written as 0, while the flag left False writes nothing.
    ''' </summary>
    Private penaltyField As Decimal

    Private penaltyFieldSpecified As Boolean

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property PrepayRequirementNumber() As String
        Get
            Return Me.prepayRequirementNumberField
        End Get
        Set(ByVal value As String)
            Me.prepayRequirementNumberField = value
        End Set
    End Property

    ''' <summary>
    ''' DataType integer ties the text to the schema integer type; keeping it as a String means its
    ''' size is not bounded by any .NET numeric type.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property Amount() As String
        Get
            Return Me.amountField
        End Get
        Set(ByVal value As String)
            Me.amountField = value
        End Set
    End Property

    ''' <summary>
    ''' Repeated PriorPeriodCredit elements directly inside the prepayment, one for each array
    ''' entry.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("PriorPeriodCredit")> _
    Public Property PriorPeriodCredit() As PriorPeriodCreditType()
        Get
            Return Me.priorPeriodCreditField
        End Get
        Set(ByVal value As PriorPeriodCreditType())
            Me.priorPeriodCreditField = value
        End Set
    End Property

    Public Property Penalty() As Decimal
        Get
            Return Me.penaltyField
        End Get
        Set(ByVal value As Decimal)
            Me.penaltyField = value
        End Set
    End Property

    ''' <summary>
    ''' Ignored by the serializer as an element and found by name, so it must be set to True for
    ''' Penalty to be written.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PenaltySpecified() As Boolean
        Get
            Return Me.penaltyFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.penaltyFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' One credit for a year and quarter. A credit for quarter 2 of 2020 worth 150 serializes as a
''' PriorPeriodCredit element with year="2020" and quarter="2" attributes and 150 as its text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class PriorPeriodCreditType

    Private yearField As String

    Private quarterField As String

    Private valueField As String

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Becomes an XML attribute named year, spelled exactly as the lower-case property name.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property year() As String
        Get
            Return Me.yearField
        End Get
        Set(ByVal value As String)
            Me.yearField = value
        End Set
    End Property

    ''' <summary>
    ''' Becomes an attribute named quarter; held as text, so the range of quarters is not checked
    ''' here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property quarter() As String
        Get
            Return Me.quarterField
        End Get
        Set(ByVal value As String)
            Me.quarterField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlText makes this the element's own text content, not a child element, typed as a schema
    ''' integer.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute(DataType:="integer")> _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            ' In this setter value names the parameter, which hides the Value property in Visual
            ' Basic's case-insensitive scope, so this line stores the incoming text.
            Me.valueField = value
        End Set
    End Property
End Class

''' <summary>
''' Eligibility answer for one account. Like SubLocationResponseType, and unlike the filing-period
''' and filing responses, it has no SystemErrorMessage member.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class AccountEligibilityResponseType

    ''' <summary>
    ''' Same TaxpayerType as the filing-period response; omitted when Nothing.
    ''' </summary>
    Private taxpayerField As TaxpayerType

    Private accountNumberField As String

    ''' <summary>
    ''' Typed as the SUT subtype, so each entry carries the base period dates and paper forms plus
    ''' the filing-period due date and prepayment requirement number.
    ''' </summary>
    Private eligibleFilingPeriodField() As SUTEligibleFilingPeriodType

    Private bOEPhoneNumberField As String

    Private messageField() As String

    Private errorField() As ErrorGroupType

    Private bOEUseField As BOEUseType

    ''' <summary>
    ''' All fields are reference-typed, so a new instance has every member Nothing and writes no
    ''' child elements.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property Taxpayer() As TaxpayerType
        Get
            Return Me.taxpayerField
        End Get
        Set(ByVal value As TaxpayerType)
            Me.taxpayerField = value
        End Set
    End Property

    Public Property AccountNumber() As String
        Get
            Return Me.accountNumberField
        End Get
        Set(ByVal value As String)
            Me.accountNumberField = value
        End Set
    End Property

    ''' <summary>
    ''' Each array entry becomes its own EligibleFilingPeriod element, with no wrapper element
    ''' around the list.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("EligibleFilingPeriod")> _
    Public Property EligibleFilingPeriod() As SUTEligibleFilingPeriodType()
        Get
            Return Me.eligibleFilingPeriodField
        End Get
        Set(ByVal value As SUTEligibleFilingPeriodType())
            Me.eligibleFilingPeriodField = value
        End Set
    End Property

    Public Property BOEPhoneNumber() As String
        Get
            Return Me.bOEPhoneNumberField
        End Get
        Set(ByVal value As String)
            Me.bOEPhoneNumberField = value
        End Set
    End Property

    ''' <summary>
    ''' Flattened into repeated Message elements, as in the other responses.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Message")> _
    Public Property Message() As String()
        Get
            Return Me.messageField
        End Get
        Set(ByVal value As String())
            Me.messageField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("Error")> _
    Public Property [Error]() As ErrorGroupType()
        Get
            Return Me.errorField
        End Get
        Set(ByVal value As ErrorGroupType())
            Me.errorField = value
        End Set
    End Property

    Public Property BOEUse() As BOEUseType
        Get
            Return Me.bOEUseField
        End Get
        Set(ByVal value As BOEUseType)
            Me.bOEUseField = value
        End Set
    End Property
End Class

''' <summary>
''' XmlInclude registers SUTEligibleFilingPeriodType so a serializer typed to this base class can
''' handle the derived class through xsi:type.
''' </summary>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(SUTEligibleFilingPeriodType)), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class EligibleFilingPeriodType

    ''' <summary>
    ''' Held as text; no ordering between begin, end and due dates is enforced here.
    ''' </summary>
    Private taxPeriodBeginDateField As String

    Private taxPeriodEndDateField As String

    Private taxPeriodDueDateField As String

    ''' <summary>
    ''' Zero or more paper forms, flattened into repeated PaperForm elements.
    ''' </summary>
    Private paperFormField() As FormType

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property TaxPeriodBeginDate() As String
        Get
            Return Me.taxPeriodBeginDateField
        End Get
        Set(ByVal value As String)
            Me.taxPeriodBeginDateField = value
        End Set
    End Property

    Public Property TaxPeriodEndDate() As String
        Get
            Return Me.taxPeriodEndDateField
        End Get
        Set(ByVal value As String)
            Me.taxPeriodEndDateField = value
        End Set
    End Property

    Public Property TaxPeriodDueDate() As String
        Get
            Return Me.taxPeriodDueDateField
        End Get
        Set(ByVal value As String)
            Me.taxPeriodDueDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("PaperForm")> _
    Public Property PaperForm() As FormType()
        Get
            Return Me.paperFormField
        End Get
        Set(ByVal value As FormType())
            Me.paperFormField = value
        End Set
    End Property
End Class

''' <summary>
''' Adds a filing-period due date and a prepayment requirement number to an eligible period. These
''' share names with members of BaseEFormType and SUTEFormType but there is no common base, so
''' copying between the two kinds of object must map each member by hand.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class SUTEligibleFilingPeriodType
    Inherits EligibleFilingPeriodType

    ''' <summary>
    ''' Independent of the inherited TaxPeriodDueDate; nothing keeps the two consistent.
    ''' </summary>
    Private filingPeriodDueDateField As String

    Private prepayRequirementNumberField As String

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        ' The base constructor runs first, so inherited fields also start as Nothing.
        MyBase.New()
    End Sub

    Public Property FilingPeriodDueDate() As String
        Get
            Return Me.filingPeriodDueDateField
        End Get
        Set(ByVal value As String)
            Me.filingPeriodDueDateField = value
        End Set
    End Property

    Public Property PrepayRequirementNumber() As String
        Get
            Return Me.prepayRequirementNumberField
        End Get
        Set(ByVal value As String)
            Me.prepayRequirementNumberField = value
        End Set
    End Property
End Class

''' <summary>
''' Transmission metadata carried at the end of each response: identifiers, timestamps, the
''' transmitter and the per-transaction content.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class BOEUseType

    Private confirmationIDField As String

    ''' <summary>
    ''' Timestamps are held as text, so their format is whatever the sender wrote; nothing here
    ''' parses them.
    ''' </summary>
    Private requestTimestampField As String

    Private responseTimestampField As String

    ''' <summary>
    ''' The IP address is a plain string with no format check.
    ''' </summary>
    Private transmitterIPField As String

    Private transmitterIDField As TransmitterIDType

    Private transmitterNameField As String

    Private transmissionIDField As String

    ''' <summary>
    ''' A nested object describing one transaction in the transmission; omitted when Nothing.
    ''' </summary>
    Private transmissionContentField As TransmissionContentType

    ''' <summary>
    ''' The array is stored by reference, like the other array members.
    ''' </summary>
    Private transmissionResponseMessageField() As String

    Private clientIDField As String

    ''' <summary>
    ''' A copy separate from TaxpayerType.Name; nothing keeps them in step.
    ''' </summary>
    Private taxpayerNameField As String

    ''' <summary>
    ''' A copy separate from TaxpayerType.DBAName in the responses.
    ''' </summary>
    Private dBANameField As String

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property ConfirmationID() As String
        Get
            Return Me.confirmationIDField
        End Get
        Set(ByVal value As String)
            Me.confirmationIDField = value
        End Set
    End Property

    Public Property RequestTimestamp() As String
        Get
            Return Me.requestTimestampField
        End Get
        Set(ByVal value As String)
            Me.requestTimestampField = value
        End Set
    End Property

    Public Property ResponseTimestamp() As String
        Get
            Return Me.responseTimestampField
        End Get
        Set(ByVal value As String)
            Me.responseTimestampField = value
        End Set
    End Property

    Public Property TransmitterIP() As String
        Get
            Return Me.transmitterIPField
        End Get
        Set(ByVal value As String)
            Me.transmitterIPField = value
        End Set
    End Property

    Public Property TransmitterID() As TransmitterIDType
        Get
            Return Me.transmitterIDField
        End Get
        Set(ByVal value As TransmitterIDType)
            Me.transmitterIDField = value
        End Set
    End Property

    Public Property TransmitterName() As String
        Get
            Return Me.transmitterNameField
        End Get
        Set(ByVal value As String)
            Me.transmitterNameField = value
        End Set
    End Property

    Public Property TransmissionID() As String
        Get
            Return Me.transmissionIDField
        End Get
        Set(ByVal value As String)
            Me.transmissionIDField = value
        End Set
    End Property

    Public Property TransmissionContent() As TransmissionContentType
        Get
            Return Me.transmissionContentField
        End Get
        Set(ByVal value As TransmissionContentType)
            Me.transmissionContentField = value
        End Set
    End Property

    ''' <summary>
    ''' Flattened into repeated TransmissionResponseMessage elements inside BOEUse, with no wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("TransmissionResponseMessage")> _
    Public Property TransmissionResponseMessage() As String()
        Get
            Return Me.transmissionResponseMessageField
        End Get
        Set(ByVal value As String())
            Me.transmissionResponseMessageField = value
        End Set
    End Property

    Public Property ClientID() As String
        Get
            Return Me.clientIDField
        End Get
        Set(ByVal value As String)
            Me.clientIDField = value
        End Set
    End Property

    Public Property TaxpayerName() As String
        Get
            Return Me.taxpayerNameField
        End Get
        Set(ByVal value As String)
            Me.taxpayerNameField = value
        End Set
    End Property

    Public Property DBAName() As String
        Get
            Return Me.dBANameField
        End Get
        Set(ByVal value As String)
            Me.dBANameField = value
        End Set
    End Property
End Class

''' <summary>
''' Identifies one transaction inside a transmission. TransactionID and AccountNumber are omitted
''' when Nothing; Content, an enum, is always written.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class TransmissionContentType

    Private transactionIDField As String

    ''' <summary>
    ''' Separate from the AccountNumber on the response itself; nothing here requires the two to
    ''' match.
    ''' </summary>
    Private accountNumberField As String

    Private contentField As ContentType

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property TransactionID() As String
        Get
            Return Me.transactionIDField
        End Get
        Set(ByVal value As String)
            Me.transactionIDField = value
        End Set
    End Property

    Public Property AccountNumber() As String
        Get
            Return Me.accountNumberField
        End Get
        Set(ByVal value As String)
            Me.accountNumberField = value
        End Set
    End Property

    Public Property Content() As ContentType
        Get
            Return Me.contentField
        End Get
        Set(ByVal value As ContentType)
            Me.contentField = value
        End Set
    End Property
End Class

''' <summary>
''' Request for one filing period: account, period dates, due date and prepayment requirement
''' number, all strings. Any member left Nothing is omitted from the XML, and no member is checked
''' here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class FilingPeriodRequestType

    Private accountNumberField As String

    Private taxPeriodBeginDateField As String

    Private taxPeriodEndDateField As String

    Private taxPeriodDueDateField As String

    ''' <summary>
    ''' Optional in the XML like the other members; the matching SUTEligibleFilingPeriodType member
    ''' has the same name.
    ''' </summary>
    Private prepayRequirementNumberField As String

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property AccountNumber() As String
        Get
            Return Me.accountNumberField
        End Get
        Set(ByVal value As String)
            Me.accountNumberField = value
        End Set
    End Property

    Public Property TaxPeriodBeginDate() As String
        Get
            Return Me.taxPeriodBeginDateField
        End Get
        Set(ByVal value As String)
            Me.taxPeriodBeginDateField = value
        End Set
    End Property

    Public Property TaxPeriodEndDate() As String
        Get
            Return Me.taxPeriodEndDateField
        End Get
        Set(ByVal value As String)
            Me.taxPeriodEndDateField = value
        End Set
    End Property

    Public Property TaxPeriodDueDate() As String
        Get
            Return Me.taxPeriodDueDateField
        End Get
        Set(ByVal value As String)
            Me.taxPeriodDueDateField = value
        End Set
    End Property

    Public Property PrepayRequirementNumber() As String
        Get
            Return Me.prepayRequirementNumberField
        End Get
        Set(ByVal value As String)
            Me.prepayRequirementNumberField = value
        End Set
    End Property
End Class

''' <summary>
''' A request holding only the account number; a Nothing account number yields an element with no
''' children.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class AccountEligibilityRequestType

    Private accountNumberField As String

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property AccountNumber() As String
        Get
            Return Me.accountNumberField
        End Get
        Set(ByVal value As String)
            Me.accountNumberField = value
        End Set
    End Property
End Class

''' <summary>
''' Card payment details: processor, optional amount, card type and authorization data.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class CreditCardPaymentType

    Private processorIDField As ProcessorIDType

    ''' <summary>
    ''' Written only while paymentAmountFieldSpecified is True. Setting PaymentAmount to 125.50
    ''' without setting PaymentAmountSpecified to True writes no PaymentAmount element.
    ''' </summary>
    Private paymentAmountField As Decimal

    Private paymentAmountFieldSpecified As Boolean

    Private cardTypeField As String

    Private authorizationField As String

    ''' <summary>
    ''' Date and time of authorization are separate strings; nothing here joins or checks them.
    ''' </summary>
    Private authorizationDateField As String

    Private authorizationTimeField As String

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property ProcessorID() As ProcessorIDType
        Get
            Return Me.processorIDField
        End Get
        Set(ByVal value As ProcessorIDType)
            Me.processorIDField = value
        End Set
    End Property

    Public Property PaymentAmount() As Decimal
        Get
            Return Me.paymentAmountField
        End Get
        Set(ByVal value As Decimal)
            Me.paymentAmountField = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set to True alongside PaymentAmount, or the amount is dropped when serializing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PaymentAmountSpecified() As Boolean
        Get
            Return Me.paymentAmountFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.paymentAmountFieldSpecified = value
        End Set
    End Property

    Public Property CardType() As String
        Get
            Return Me.cardTypeField
        End Get
        Set(ByVal value As String)
            Me.cardTypeField = value
        End Set
    End Property

    Public Property Authorization() As String
        Get
            Return Me.authorizationField
        End Get
        Set(ByVal value As String)
            Me.authorizationField = value
        End Set
    End Property

    Public Property AuthorizationDate() As String
        Get
            Return Me.authorizationDateField
        End Get
        Set(ByVal value As String)
            Me.authorizationDateField = value
        End Set
    End Property

    Public Property AuthorizationTime() As String
        Get
            Return Me.authorizationTimeField
        End Get
        Set(ByVal value As String)
            Me.authorizationTimeField = value
        End Set
    End Property
End Class

''' <summary>
''' Bank-debit details: account kind, routing and account numbers, amount, holder and requested
''' date.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class ACHEntityDetailType

    ''' <summary>
    ''' Checking and Savings each have their own Specified flag; nothing here prevents both from
    ''' being set or requires one.
    ''' </summary>
    Private checkingField As CheckboxType

    Private checkingFieldSpecified As Boolean

    Private savingsField As CheckboxType

    Private savingsFieldSpecified As Boolean

    Private routingTransitNumberField As String

    ''' <summary>
    ''' Kept as text so leading zeros in bank account numbers are preserved.
    ''' </summary>
    Private bankAccountNumberField As String

    ''' <summary>
    ''' Unlike CreditCardPaymentType, this Decimal has no Specified flag, so it is always written,
    ''' as 0 when never set.
    ''' </summary>
    Private paymentAmountField As Decimal

    Private identificationNumberField As String

    Private accountHolderNameField As String

    Private accountHolderTypeField As String

    ''' <summary>
    ''' Held as text; the date format is not checked here.
    ''' </summary>
    Private requestedPaymentDateField As String

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property Checking() As CheckboxType
        Get
            Return Me.checkingField
        End Get
        Set(ByVal value As CheckboxType)
            Me.checkingField = value
        End Set
    End Property

    ''' <summary>
    ''' The serializer writes Checking only when this is True and sets it to True when reading a
    ''' Checking element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CheckingSpecified() As Boolean
        Get
            Return Me.checkingFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.checkingFieldSpecified = value
        End Set
    End Property

    Public Property Savings() As CheckboxType
        Get
            Return Me.savingsField
        End Get
        Set(ByVal value As CheckboxType)
            Me.savingsField = value
        End Set
    End Property

    ''' <summary>
    ''' Same pairing for Savings: set this to True for the Savings value to be written.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property SavingsSpecified() As Boolean
        Get
            Return Me.savingsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.savingsFieldSpecified = value
        End Set
    End Property

    Public Property RoutingTransitNumber() As String
        Get
            Return Me.routingTransitNumberField
        End Get
        Set(ByVal value As String)
            Me.routingTransitNumberField = value
        End Set
    End Property

    Public Property BankAccountNumber() As String
        Get
            Return Me.bankAccountNumberField
        End Get
        Set(ByVal value As String)
            Me.bankAccountNumberField = value
        End Set
    End Property

    Public Property PaymentAmount() As Decimal
        Get
            Return Me.paymentAmountField
        End Get
        Set(ByVal value As Decimal)
            Me.paymentAmountField = value
        End Set
    End Property

    Public Property IdentificationNumber() As String
        Get
            Return Me.identificationNumberField
        End Get
        Set(ByVal value As String)
            Me.identificationNumberField = value
        End Set
    End Property

    Public Property AccountHolderName() As String
        Get
            Return Me.accountHolderNameField
        End Get
        Set(ByVal value As String)
            Me.accountHolderNameField = value
        End Set
    End Property

    Public Property AccountHolderType() As String
        Get
            Return Me.accountHolderTypeField
        End Get
        Set(ByVal value As String)
            Me.accountHolderTypeField = value
        End Set
    End Property

    Public Property RequestedPaymentDate() As String
        Get
            Return Me.requestedPaymentDateField
        End Get
        Set(ByVal value As String)
            Me.requestedPaymentDateField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds an ACH payment, a card payment, both or neither; nothing here enforces exactly one, and
''' with both Nothing the element has no children.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")> _
Public Class BOEPaymentType

    Private aCHPaymentField As ACHEntityDetailType

    Private creditCardPaymentField As CreditCardPaymentType

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Omitted from the XML when Nothing.
    ''' </summary>
    Public Property ACHPayment() As ACHEntityDetailType
        Get
            Return Me.aCHPaymentField
        End Get
        Set(ByVal value As ACHEntityDetailType)
            Me.aCHPaymentField = value
        End Set
    End Property

    ''' <summary>
    ''' Omitted from the XML when Nothing; its own PaymentAmount still needs PaymentAmountSpecified
    ''' to appear.
    ''' </summary>
    Public Property CreditCardPayment() As CreditCardPaymentType
        Get
            Return Me.creditCardPaymentField
        End Get
        Set(ByVal value As CreditCardPaymentType)
            Me.creditCardPaymentField = value
        End Set
    End Property
End Class
End Namespace
