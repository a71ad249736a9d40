' Defines the XML message shapes for a SOAP tax-filing service and the argument types its
' asynchronous calls finish with. XmlSerializer maps each public property to a child element, or
' to an attribute or element text where marked, and leaves out references left Nothing. A filing
' is an SUTEFilingRequest whose inherited members carry a BOEReturnHeaderType header, schedules,
' payments and a RemainingAmountDue; like each root request and response class, it adds a version
' attribute to its base. The header classes derive from SoapHeader so they can be sent as SOAP
' headers. Each CompletedEventArgs class rethrows a recorded failure before returning element 0 of
' its results, typed.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace gov.ca.boe.testefile
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class BOEReturnHeaderType
        
        ''' <summary>
        ''' Every String field of this header is written as element text exactly as stored. Nothing
        ''' here trims the text or checks its length, and a field left Nothing drops its element
        ''' from the output instead of writing an empty one.
        ''' </summary>
        Private bOEAccountNumberField As String
        
        Private filingTransactionIDField As String
        
        ''' <summary>
        ''' Timestamp and the three tax-period dates are plain Strings, not DateTime, so the caller
        ''' owns their format. The serializer neither parses nor rewrites them, and a malformed date
        ''' travels unchanged until the receiving side reads it.
        ''' </summary>
        Private timestampField As String
        
        Private taxPeriodBeginDateField As String
        
        Private taxPeriodEndDateField As String
        
        Private taxPeriodDueDateField As String
        
        ''' <summary>
        ''' A nested block; while it is Nothing, the whole PreparerInformation element and
        ''' everything under it is left out.
        ''' </summary>
        Private preparerInformationField As PreparerInformationType
        
        ''' <summary>
        ''' CheckboxType is an enum, a value type, so this field can never be Nothing and is always
        ''' written. Its only member X is value 0, so a freshly created header already serializes
        ''' DeclarationOfIntentToEfile as X without any assignment.
        ''' </summary>
        Private declarationOfIntentToEfileField As CheckboxType
        
        Private softwareIDField As String
        
        Private softwareVersionField As String
        
        ''' <summary>
        ''' Arrays here are held by reference and the property hands back that same array, so
        ''' changing an element after assigning the array also changes what gets serialized.
        ''' </summary>
        Private contactField() As ContactType
        
        Private businessAddressField() As CAAddressType
        
        Public Property BOEAccountNumber() As String
            Get
                Return Me.bOEAccountNumberField
            End Get
            Set
                Me.bOEAccountNumberField = value
            End Set
        End Property
        
        Public Property FilingTransactionID() As String
            Get
                Return Me.filingTransactionIDField
            End Get
            Set
                Me.filingTransactionIDField = value
            End Set
        End Property
        
        Public Property Timestamp() As String
            Get
                Return Me.timestampField
            End Get
            Set
                Me.timestampField = value
            End Set
        End Property
        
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
        
        Public Property TaxPeriodDueDate() As String
            Get
                Return Me.taxPeriodDueDateField
            End Get
            Set
                Me.taxPeriodDueDateField = value
            End Set
        End Property
        
        Public Property PreparerInformation() As PreparerInformationType
            Get
                Return Me.preparerInformationField
            End Get
            Set
                Me.preparerInformationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With a single-member enum and nothing to suppress it, this element appears in every
        ''' serialized header and always reads X; incoming XML with any other text here fails
        ''' deserialization.
        ''' </summary>
        Public Property DeclarationOfIntentToEfile() As CheckboxType
            Get
                Return Me.declarationOfIntentToEfileField
            End Get
            Set
                Me.declarationOfIntentToEfileField = value
            End Set
        End Property
        
        Public Property SoftwareID() As String
            Get
                Return Me.softwareIDField
            End Get
            Set
                Me.softwareIDField = value
            End Set
        End Property
        
        Public Property SoftwareVersion() As String
            Get
                Return Me.softwareVersionField
            End Get
            Set
                Me.softwareVersionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement on an array flattens it: each item becomes its own Contact element directly
        ''' inside the header, with no wrapper. For example, two contacts produce two sibling
        ''' Contact elements, Nothing or an empty array writes none, and on reading, the Contact
        ''' elements found are gathered back into an array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Contact")>  _
        Public Property Contact() As ContactType()
            Get
                Return Me.contactField
            End Get
            Set
                Me.contactField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flattened like Contact: each CAAddressType item is written as its own BusinessAddress
        ''' element, and the items keep their array order in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BusinessAddress")>  _
        Public Property BusinessAddress() As CAAddressType()
            Get
                Return Me.businessAddressField
            End Get
            Set
                Me.businessAddressField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SUTEFilingRequestType
        
        ''' <summary>
        ''' The filing's header, holding the BOEReturnHeaderType fields above; while it is Nothing,
        ''' the FilingHeader element is omitted entirely.
        ''' </summary>
        Private filingHeaderField As BOEReturnHeaderType
        
        ''' <summary>
        ''' Each return and schedule field below is written only when set, so a filing carries just
        ''' the blocks the caller filled in.
        ''' </summary>
        Private salesTaxReturnField As SalesTaxReturnType
        
        Private sUTScheduleAField As SUTScheduleAType
        
        Private sUTScheduleBField As SUTScheduleBType
        
        Private sUTScheduleCField As SUTScheduleCType
        
        ''' <summary>
        ''' Held as a plain array of StateTaxPeriodType; the attribute on the SUTScheduleT property
        ''' decides its XML layout.
        ''' </summary>
        Private sUTScheduleTField() As StateTaxPeriodType
        
        Private sUTPrepaymentField As SUTPrepaymentType
        
        Private bOEPaymentField As BOEPaymentType
        
        ''' <summary>
        ''' RemainingAmountDue pairs a reason code with a Decimal amount in one element; while it is
        ''' left Nothing, no amount-due element is sent.
        ''' </summary>
        Private remainingAmountDueField As SUTEFilingRequestTypeRemainingAmountDue
        
        Private boeUseField As BOEUseType
        
        ''' <summary>
        ''' FilingType is a value type whose value 0 is Original, so this field holds Original from
        ''' construction onward.
        ''' </summary>
        Private typeOfFilingField As FilingType
        
        Public Property FilingHeader() As BOEReturnHeaderType
            Get
                Return Me.filingHeaderField
            End Get
            Set
                Me.filingHeaderField = value
            End Set
        End Property
        
        Public Property SalesTaxReturn() As SalesTaxReturnType
            Get
                Return Me.salesTaxReturnField
            End Get
            Set
                Me.salesTaxReturnField = value
            End Set
        End Property
        
        Public Property SUTScheduleA() As SUTScheduleAType
            Get
                Return Me.sUTScheduleAField
            End Get
            Set
                Me.sUTScheduleAField = value
            End Set
        End Property
        
        Public Property SUTScheduleB() As SUTScheduleBType
            Get
                Return Me.sUTScheduleBField
            End Get
            Set
                Me.sUTScheduleBField = value
            End Set
        End Property
        
        Public Property SUTScheduleC() As SUTScheduleCType
            Get
                Return Me.sUTScheduleCField
            End Get
            Set
                Me.sUTScheduleCField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArrayItem keeps the array wrapped: the output is one SUTScheduleT element holding one
        ''' TransactionPeriod element per item. For example, three periods give SUTScheduleT with
        ''' three TransactionPeriod children. An empty array still writes an empty SUTScheduleT,
        ''' while Nothing omits it. IsNullable false means a Nothing item is skipped rather than
        ''' written as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("TransactionPeriod", IsNullable:=false)>  _
        Public Property SUTScheduleT() As StateTaxPeriodType()
            Get
                Return Me.sUTScheduleTField
            End Get
            Set
                Me.sUTScheduleTField = value
            End Set
        End Property
        
        Public Property SUTPrepayment() As SUTPrepaymentType
            Get
                Return Me.sUTPrepaymentField
            End Get
            Set
                Me.sUTPrepaymentField = value
            End Set
        End Property
        
        Public Property BOEPayment() As BOEPaymentType
            Get
                Return Me.bOEPaymentField
            End Get
            Set
                Me.bOEPaymentField = value
            End Set
        End Property
        
        Public Property RemainingAmountDue() As SUTEFilingRequestTypeRemainingAmountDue
            Get
                Return Me.remainingAmountDueField
            End Get
            Set
                Me.remainingAmountDueField = value
            End Set
        End Property
        
        Public Property BoeUse() As BOEUseType
            Get
                Return Me.boeUseField
            End Get
            Set
                Me.boeUseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an attribute on the request element rather than as a child. With nothing to
        ''' suppress it and only one FilingType member, every serialized request carries
        ''' typeOfFiling set to Original.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property typeOfFiling() As FilingType
            Get
                Return Me.typeOfFilingField
            End Get
            Set
                Me.typeOfFilingField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SUTEFilingRequestTypeRemainingAmountDue
        
        ''' <summary>
        ''' The reason and the amount share one element: reason becomes an attribute and the Decimal
        ''' becomes the element's text. The class is an anonymous XML type, so it has no schema type
        ''' name of its own and appears only nested inside the request.
        ''' </summary>
        Private reasonField As AmountDueReasonType
        
        ''' <summary>
        ''' A Decimal, so an unset amount is 0 rather than absent; once RemainingAmountDue exists,
        ''' its text is always written.
        ''' </summary>
        Private valueField As Decimal
        
        ''' <summary>
        ''' When never assigned, reason holds NR, the member at value 0, and it is always written as
        ''' an attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property reason() As AmountDueReasonType
            Get
                Return Me.reasonField
            End Get
            Set
                Me.reasonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlText makes the amount the element's content. The serializer formats Decimal with the
        ''' invariant culture, so reason PR with Value 125.5 writes reason="PR" and the text 125.5,
        ''' with a dot as separator whatever the thread's culture.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BOETransactionRequestHeaderType))>  _
    Partial Public Class BOERequestHeaderType
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' Deriving from SoapHeader lets this type and its subclasses be sent as SOAP headers.
        ''' XmlInclude on the class tells the serializer about BOETransactionRequestHeaderType, so
        ''' an instance of that subclass can stand where this base type is declared; it is then
        ''' written with an xsi:type marker naming the subclass.
        ''' </summary>
        Private requestTimestampField As String
        
        ''' <summary>
        ''' TransmitterID is a nested block; while it is left Nothing, no TransmitterID element is
        ''' written.
        ''' </summary>
        Private transmitterIDField As TransmitterIDType
        
        ''' <summary>
        ''' UsageType is a value type, so this field can never be Nothing.
        ''' </summary>
        Private usageField As UsageType
        
        Public Property RequestTimestamp() As String
            Get
                Return Me.requestTimestampField
            End Get
            Set
                Me.requestTimestampField = value
            End Set
        End Property
        
        Public Property TransmitterID() As TransmitterIDType
            Get
                Return Me.transmitterIDField
            End Get
            Set
                Me.transmitterIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an attribute of the header element rather than as a child, and never
        ''' omitted, because an enum value cannot be Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property usage() As UsageType
            Get
                Return Me.usageField
            End Get
            Set
                Me.usageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class BOETransactionRequestHeaderType
        Inherits BOERequestHeaderType
        
        ''' <summary>
        ''' Adds the transmission's own ID to the request header; it is written as element text as
        ''' given and omitted while Nothing.
        ''' </summary>
        Private transmissionIDField As String
        
        Private transmissionContentField As TransmissionContentType
        
        Public Property TransmissionID() As String
            Get
                Return Me.transmissionIDField
            End Get
            Set
                Me.transmissionIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The transaction's ID, account and content; left out while Nothing. Its Content enum,
        ''' ContentType, has only SUTEFilingRequest, so a written Content reads SUTEFilingRequest.
        ''' </summary>
        Public Property TransmissionContent() As TransmissionContentType
            Get
                Return Me.transmissionContentField
            End Get
            Set
                Me.transmissionContentField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.boe.ca.gov/ws/001"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.boe.ca.gov/ws/001", IsNullable:=false)>  _
    Partial Public Class BOERequestHeader
        Inherits BOERequestHeaderType
        
        ''' <summary>
        ''' This class is the XML root for a plain request header. XmlRoot names the element
        ''' BOERequestHeader and puts it in the service namespace, and the class adds a version
        ''' attribute to the inherited RequestTimestamp, TransmitterID and usage.
        ''' </summary>
        Private versionField As String
        
        ''' <summary>
        ''' version stays Nothing until set and is then omitted; once set, its text is written
        ''' verbatim, with no check against any expected value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.boe.ca.gov/ws/001"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.boe.ca.gov/ws/001", IsNullable:=false)>  _
    Partial Public Class BOETransactionRequestHeader
        Inherits BOETransactionRequestHeaderType
        
        ''' <summary>
        ''' Root form of the transaction header: the BOETransactionRequestHeader element carries the
        ''' base header fields, TransmissionID and TransmissionContent, plus its own version
        ''' attribute.
        ''' </summary>
        Private versionField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class EchoRequest
        
        ''' <summary>
        ''' EchoRequest holds just a version attribute and a text body. For example, an instance
        ''' with Value ping and version unset writes one element whose whole content is ping and
        ''' which has no version attribute.
        ''' </summary>
        Private versionField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlText means the Value string is the element content itself; special characters such as
        ''' &lt; are escaped on write and restored on read.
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class EchoResponse
        
        ''' <summary>
        ''' EchoResponse has the same shape as EchoRequest, a version attribute and a text body, so
        ''' the reply's text comes back in Value.
        ''' </summary>
        Private versionField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
        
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SUTEFilingRequest
        Inherits SUTEFilingRequestType
        
        ''' <summary>
        ''' The root request object for a filing. It inherits every element of SUTEFilingRequestType
        ''' and adds only the version attribute, so filling in a filing means setting inherited
        ''' properties on this class.
        ''' </summary>
        Private versionField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SUTEFilingResponse
        Inherits SUTEFilingResponseType
        
        ''' <summary>
        ''' Response counterpart for a filing: it inherits from SUTEFilingResponseType and
        ''' contributes only the version attribute, which is read back as text.
        ''' </summary>
        Private versionField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class AccountEligibilityRequest
        Inherits AccountEligibilityRequestType
        
        ''' <summary>
        ''' Eligibility request root, inheriting from AccountEligibilityRequestType; while version
        ''' is Nothing, it is simply not written.
        ''' </summary>
        Private versionField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class AccountEligibilityResponse
        Inherits AccountEligibilityResponseType
        
        ''' <summary>
        ''' Eligibility reply root, with inherited content plus a version attribute; a reply that
        ''' lacks the attribute deserializes with version left Nothing.
        ''' </summary>
        Private versionField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class FilingPeriodRequest
        Inherits FilingPeriodRequestType
        
        ''' <summary>
        ''' Filing-period request root; version follows the same rule as on the other roots and is
        ''' written only when set.
        ''' </summary>
        Private versionField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class FilingPeriodResponse
        Inherits FilingPeriodResponseType
        
        ''' <summary>
        ''' Filing-period reply root, inheriting from FilingPeriodResponseType and adding version.
        ''' </summary>
        Private versionField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SubLocationsRequest
        Inherits SubLocationsRequestType
        
        ''' <summary>
        ''' Sub-location request root; its members come from SubLocationsRequestType, and version is
        ''' the one attribute it adds.
        ''' </summary>
        Private versionField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Partial Public Class SubLocationResponse
        Inherits SubLocationResponseType
        
        ''' <summary>
        ''' Sub-location reply root, inheriting from SubLocationResponseType and adding version.
        ''' </summary>
        Private versionField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class echoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw result array that the finished call produced; the typed property below reads
        ''' only element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these args. The base constructor keeps
        ''' exception, cancelled and userState, which callers then see as Error, Cancelled and
        ''' UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property EchoResponse() As EchoResponse
            Get
                ' Throws before any result is touched: a TargetInvocationException wrapping Error
                ' if the call failed, or an InvalidOperationException if it was cancelled.
                ' Handlers should therefore test Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' CType on element 0: a Nothing result comes back as Nothing, an object of another
                ' type raises InvalidCastException, and an empty array raises
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),EchoResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class fileReturnCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the filing call's results; Result below reads element 0 as an SUTEFilingResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same hand-off as for echo: the base class records the failure, the cancellation flag and
        ''' the state object, and the array is kept as passed.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SUTEFilingResponse
            Get
                ' Reading Result on a failed or cancelled filing call throws here instead of
                ' returning Nothing, so a handler cannot mistake a failed submission for a missing
                ' response.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SUTEFilingResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getAccountEligibilityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' userState is stored by the base class and returned as UserState, so a handler can use it
        ''' to tell apart several outstanding eligibility calls.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property AccountEligibilityResponse() As AccountEligibilityResponse
            Get
                ' This property enforces success: it raises the stored failure rather than
                ' returning whatever element 0 holds.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AccountEligibilityResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getFilingPeriodCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A typed view of the filing-period result. It neither copies nor validates the response;
        ''' it only casts element 0.
        ''' </summary>
        Public ReadOnly Property FilingPeriodResponse() As FilingPeriodResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FilingPeriodResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getSubLocationsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Applies the same checks as the other results: errors and cancellation surface as
        ''' exceptions here, and a Nothing element 0 returns Nothing.
        ''' </summary>
        Public ReadOnly Property SubLocationResponse() As SubLocationResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SubLocationResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for echo completion: sender is the raising object, and e exposes Error,
    ''' Cancelled, UserState and the typed EchoResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub echoCompletedEventHandler(ByVal sender As Object, ByVal e As echoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for fileReturn completion; reading e.Result throws unless the filing call succeeded.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub fileReturnCompletedEventHandler(ByVal sender As Object, ByVal e As fileReturnCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for getAccountEligibility completion, typed so that handlers read
    ''' AccountEligibilityResponse without casting.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub getAccountEligibilityCompletedEventHandler(ByVal sender As Object, ByVal e As getAccountEligibilityCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum AmountDueReasonType
        
        ''' <summary>
        ''' Reason codes are written exactly as the member names, and XmlSerializer rejects any
        ''' other text on read with an InvalidOperationException. NR, at value 0, is what an unset
        ''' reason holds.
        ''' </summary>
        NR
        
        PR
        
        RO
        
        AC
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum CheckboxType
        
        ''' <summary>
        ''' A single member at value 0, so a CheckboxType field starts as X, and X is the only text
        ''' it serializes to.
        ''' </summary>
        X
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum ContentType
        
        SUTEFilingRequest
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum EFTIndicatorType
        
        ''' <summary>
        ''' Written as the single letter M or V; M is value 0 and so the default for any field of
        ''' this type.
        ''' </summary>
        M
        
        V
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum ExemptionNames
        
        ''' <summary>
        ''' No XmlEnum attributes here, so the XML text is the identifier itself, for example
        ''' FarmEquipment with no spaces, unlike several members of StandardOtherDeductionNames.
        ''' </summary>
        FarmEquipment
        
        TeleproductionEquipment
        
        TimberHarvestingEquipment
        
        DieselFuelFoodFarming
        
        RacehorseBreedingStock
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum FilingType
        
        Original
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum ProcessorIDType
        
        ''' <summary>
        ''' OPC is the only member and value 0, so a ProcessorIDType field always serializes as OPC.
        ''' </summary>
        OPC
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum SUTBasisValues
        
        ''' <summary>
        ''' Matching on read is exact and case-sensitive: QP is accepted as one two-letter code,
        ''' while qp or Q P fail deserialization.
        ''' </summary>
        Y
        
        F
        
        M
        
        Q
        
        QP
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum StandardDeductionNames
        
        ''' <summary>
        ''' Members take values 0 to 9 in declaration order, from SalesResale at 0 to CashDiscounts
        ''' at 9. The XML uses the names, so reordering changes only the numeric values, which
        ''' matter to code that stores or compares them as numbers.
        ''' </summary>
        SalesResale
        
        NonTaxableSalesFood
        
        NonTaxableLabor
        
        SalesUSGovernment
        
        SalesForeignCommerce
        
        SalesTaxIncludedInGrossSales
        
        BadDebtLosses
        
        TaxPaidPurchasesResold
        
        Returns
        
        CashDiscounts
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum StandardOtherDeductionNames
        
        ''' <summary>
        ''' Members without XmlEnum serialize as their identifier, such as Airtime. Members with it
        ''' serialize as the quoted text, which may hold spaces and punctuation that a VB identifier
        ''' cannot.
        ''' </summary>
        Airtime
        
        ''' <summary>
        ''' Writes Animal feed with a space. On read, only that exact text maps back to Animalfeed,
        ''' and the identifier spelling is rejected.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Animal feed")>  _
        Animalfeed
        
        <System.Xml.Serialization.XmlEnumAttribute("Boat storage")>  _
        Boatstorage
        
        <System.Xml.Serialization.XmlEnumAttribute("Check cashing fees")>  _
        Checkcashingfees
        
        Commissions
        
        Consignment
        
        <System.Xml.Serialization.XmlEnumAttribute("Custom programming")>  _
        Customprogramming
        
        ''' <summary>
        ''' The XML text includes spaces and parentheses, and incoming text must match it character
        ''' for character, case included.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Fees (all except Membership)")>  _
        FeesallexceptMembership
        
        Freight
        
        <System.Xml.Serialization.XmlEnumAttribute("Gift certificates")>  _
        Giftcertificates
        
        <System.Xml.Serialization.XmlEnumAttribute("Golf cart rentals")>  _
        Golfcartrentals
        
        <System.Xml.Serialization.XmlEnumAttribute("Internet access")>  _
        Internetaccess
        
        Lotto
        
        <System.Xml.Serialization.XmlEnumAttribute("Lump sum contracts")>  _
        Lumpsumcontracts
        
        <System.Xml.Serialization.XmlEnumAttribute("Mail house")>  _
        Mailhouse
        
        <System.Xml.Serialization.XmlEnumAttribute("Mobile home exemption")>  _
        Mobilehomeexemption
        
        ''' <summary>
        ''' Note the capital O in Money Orders: XML matching is case-sensitive, so Money orders
        ''' would not deserialize.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Money Orders")>  _
        MoneyOrders
        
        <System.Xml.Serialization.XmlEnumAttribute("Pager services")>  _
        Pagerservices
        
        ''' <summary>
        ''' The slash survives only in the XML text; the identifier Periodicalssubscriptions has
        ''' none.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Periodicals/subscriptions")>  _
        Periodicalssubscriptions
        
        Permits
        
        <System.Xml.Serialization.XmlEnumAttribute("Phone cards")>  _
        Phonecards
        
        Postage
        
        <System.Xml.Serialization.XmlEnumAttribute("Preliminary art")>  _
        Preliminaryart
        
        Prescriptions
        
        Service
        
        Shipping
        
        <System.Xml.Serialization.XmlEnumAttribute("Smog Certificates")>  _
        SmogCertificates
        
        <System.Xml.Serialization.XmlEnumAttribute("State excise tax")>  _
        Stateexcisetax
        
        Storage
        
        <System.Xml.Serialization.XmlEnumAttribute("Tax-paid rentals")>  _
        Taxpaidrentals
        
        Towing
        
        Tuition
        
        ''' <summary>
        ''' The dots appear only in the XML form U.P.S., so plain UPS in incoming text fails to
        ''' deserialize.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("U.P.S.")>  _
        UPS
        
        Warranty
        
        ''' <summary>
        ''' The hyphen is kept in the XML form Wire-ins and dropped from the identifier.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Wire-ins")>  _
        Wireins
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum StateType
        
        ''' <summary>
        ''' The order is not alphabetical: for example, MP sits between CO and CT, and VI sits
        ''' between TX and UT. Numeric values follow this order, so AL is value 0 and the default
        ''' for any unset StateType field.
        ''' </summary>
        AL
        
        AK
        
        ''' <summary>
        ''' Square brackets escape a VB keyword and are not part of the name, so the XML text is AS.
        ''' </summary>
        [AS]
        
        AZ
        
        AR
        
        CA
        
        CO
        
        MP
        
        CT
        
        DE
        
        DC
        
        FM
        
        FL
        
        GA
        
        GU
        
        HI
        
        ID
        
        IL
        
        ''' <summary>
        ''' Bracketed for the same reason as AS; it serializes as IN.
        ''' </summary>
        [IN]
        
        IA
        
        KS
        
        KY
        
        LA
        
        ''' <summary>
        ''' A keyword escape again; the serialized text is ME.
        ''' </summary>
        [ME]
        
        MH
        
        MD
        
        MA
        
        MI
        
        MN
        
        MS
        
        MO
        
        MT
        
        NE
        
        NV
        
        NH
        
        NJ
        
        NM
        
        NY
        
        NC
        
        ND
        
        OH
        
        OK
        
        ''' <summary>
        ''' Escaped because Or is a VB operator; it is written as OR.
        ''' </summary>
        [OR]
        
        PW
        
        PA
        
        ''' <summary>
        ''' This is StateType.PR, unrelated to AmountDueReasonType.PR; each is reached through its
        ''' own enum name, so the two never collide.
        ''' </summary>
        PR
        
        RI
        
        SC
        
        SD
        
        TN
        
        TX
        
        VI
        
        UT
        
        VT
        
        VA
        
        WA
        
        WV
        
        WI
        
        WY
        
        ''' <summary>
        ''' AA, AE and AP come last, so they hold the highest numeric values in this enum.
        ''' </summary>
        AA
        
        AE
        
        AP
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum TypeOfContact
        
        ''' <summary>
        ''' General is value 0, the default for a contact type left unset.
        ''' </summary>
        General
        
        Technical
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum TypeOfPreparer
        
        ''' <summary>
        ''' Taxpayer is value 0, so an unset preparer type serializes as Taxpayer.
        ''' </summary>
        Taxpayer
        
        PaidPreparer
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum TypeOfTransmitter
        
        ''' <summary>
        ''' ERO is value 0 and the default; the other two must be assigned explicitly.
        ''' </summary>
        ERO
        
        Software
        
        EPP
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.boe.ca.gov/ws/001")>  _
    Public Enum UsageType
        
        ''' <summary>
        ''' Test is value 0, so a request header reads usage Test unless Production is assigned.
        ''' </summary>
        Test
        
        Production
    End Enum
    
End Namespace
