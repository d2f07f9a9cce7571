' Holds search result rows for XML web service calls: two column-heavy basic rows (entity and
' inventory detail), a holder that pairs a customization reference with any basic row, and several
' record rows that each pair one basic row with rows of joined records. Every member is a private
' backing field behind a public property whose getter and setter pass the reference straight
' through, with no checks, copies or defaults. XmlSerializer moves all the data, reading and
' writing the public properties in declaration order under the names set by the Xml attributes, or
' under the property names where no name is given. Column properties are arrays, so one row can
' carry several values for a column. Any member a response leaves out stays Nothing. Option Strict
' Off lets this file use implicit narrowing conversions and late binding.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.netsuite.webservices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class EntitySearchRowBasic
        Inherits SearchRowBasic
        
        ''' <summary>
        ''' No field in this class has an initializer, so every column array starts as Nothing and
        ''' stays so until a setter or the serializer fills it; code that reads a column must test
        ''' for Nothing before taking Length or indexing.
        ''' </summary>
        Private addressField() As SearchColumnStringField
        
        ''' <summary>
        ''' The three numbered address line columns are separate arrays with no shared length rule,
        ''' so address1 may hold two values while address2 holds none or one.
        ''' </summary>
        Private address1Field() As SearchColumnStringField
        
        Private address2Field() As SearchColumnStringField
        
        Private address3Field() As SearchColumnStringField
        
        Private addresseeField() As SearchColumnStringField
        
        ''' <summary>
        ''' Although named like an identifier, this column is typed as a string column like its
        ''' neighbours, so it carries no select-style reference.
        ''' </summary>
        Private addressInternalIdField() As SearchColumnStringField
        
        Private addressLabelField() As SearchColumnStringField
        
        Private addressPhoneField() As SearchColumnStringField
        
        Private altEmailField() As SearchColumnStringField
        
        Private altNameField() As SearchColumnStringField
        
        Private altPhoneField() As SearchColumnStringField
        
        Private attentionField() As SearchColumnStringField
        
        ''' <summary>
        ''' The bill-prefixed fields mirror the general address columns for the billing address;
        ''' each is an independent array, so nothing keeps the bill and general values in step.
        ''' </summary>
        Private billAddress1Field() As SearchColumnStringField
        
        Private billAddress2Field() As SearchColumnStringField
        
        Private billAddress3Field() As SearchColumnStringField
        
        Private billAddresseeField() As SearchColumnStringField
        
        Private billAttentionField() As SearchColumnStringField
        
        Private billCityField() As SearchColumnStringField
        
        ''' <summary>
        ''' Country columns use the enum select column type while the matching country code columns
        ''' use the string type, so the two must be read through different column classes.
        ''' </summary>
        Private billCountryField() As SearchColumnEnumSelectField
        
        Private billCountryCodeField() As SearchColumnStringField
        
        Private billPhoneField() As SearchColumnStringField
        
        Private billStateField() As SearchColumnStringField
        
        Private billZipCodeField() As SearchColumnStringField
        
        Private cityField() As SearchColumnStringField
        
        Private commentsField() As SearchColumnStringField
        
        Private countryField() As SearchColumnEnumSelectField
        
        Private countryCodeField() As SearchColumnStringField
        
        ''' <summary>
        ''' Date columns use their own column class; the serializer builds items of this declared
        ''' type for each dateCreated element it reads.
        ''' </summary>
        Private dateCreatedField() As SearchColumnDateField
        
        Private defaultTaxRegField() As SearchColumnStringField
        
        Private emailField() As SearchColumnStringField
        
        Private entityIdField() As SearchColumnStringField
        
        ''' <summary>
        ''' This is the only long-typed column in the entity row; every other scalar column here is
        ''' a string, date, boolean, select or enum select column.
        ''' </summary>
        Private entityNumberField() As SearchColumnLongField
        
        ''' <summary>
        ''' Both identifier columns below use the select column type rather than the string type
        ''' used for entityId.
        ''' </summary>
        Private externalIdField() As SearchColumnSelectField
        
        Private faxField() As SearchColumnStringField
        
        Private globalSubscriptionStatusField() As SearchColumnEnumSelectField
        
        Private imageField() As SearchColumnSelectField
        
        Private internalIdField() As SearchColumnSelectField
        
        ''' <summary>
        ''' Default billing and default shipping flags are separate boolean column arrays; the code
        ''' does not enforce any relation between them.
        ''' </summary>
        Private isDefaultBillingField() As SearchColumnBooleanField
        
        Private isDefaultShippingField() As SearchColumnBooleanField
        
        Private isInactiveField() As SearchColumnBooleanField
        
        Private languageField() As SearchColumnEnumSelectField
        
        Private lastModifiedDateField() As SearchColumnDateField
        
        Private levelField() As SearchColumnEnumSelectField
        
        Private permissionField() As SearchColumnEnumSelectField
        
        Private phoneField() As SearchColumnStringField
        
        Private phoneticNameField() As SearchColumnStringField
        
        ''' <summary>
        ''' Ship-prefixed fields are the shipping counterparts of the bill-prefixed ones; note that
        ''' the zip column is shipZip here but billZipCode for billing.
        ''' </summary>
        Private shipAddress1Field() As SearchColumnStringField
        
        Private shipAddress2Field() As SearchColumnStringField
        
        Private shipAddress3Field() As SearchColumnStringField
        
        Private shipAddresseeField() As SearchColumnStringField
        
        Private shipAttentionField() As SearchColumnStringField
        
        Private shipCityField() As SearchColumnStringField
        
        Private shipCountryField() As SearchColumnEnumSelectField
        
        Private shipCountryCodeField() As SearchColumnStringField
        
        Private shipPhoneField() As SearchColumnStringField
        
        Private shipStateField() As SearchColumnStringField
        
        Private shipZipField() As SearchColumnStringField
        
        Private stateField() As SearchColumnStringField
        
        Private subscriptionField() As SearchColumnSelectField
        
        Private subscriptionDateField() As SearchColumnDateField
        
        Private subscriptionStatusField() As SearchColumnBooleanField
        
        Private subsidiaryField() As SearchColumnSelectField
        
        Private typeField() As SearchColumnEnumSelectField
        
        Private zipCodeField() As SearchColumnStringField
        
        ''' <summary>
        ''' Custom field values are held in one array of the custom column type; it is serialized
        ''' inside a wrapper element rather than as loose repeated elements like the other columns.
        ''' </summary>
        Private customFieldListField() As SearchColumnCustomField
        
        ''' <summary>
        ''' XmlElementAttribute on an array property writes each item as its own sibling address
        ''' element with no wrapper, so an empty array and Nothing both produce no elements on the
        ''' wire. XmlSerializer writes members in declaration order, base class members first, so
        ''' moving a property changes the element order of outgoing XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("address")>  _
        Public Property address() As SearchColumnStringField()
            Get
                ' Returns the stored array itself, not a copy, so changing one of its items
                ' changes this row.
                Return Me.addressField
            End Get
            Set
                ' Stores the caller's array reference as given, without validation or copying;
                ' later changes the caller makes to that array also show through this property.
                Me.addressField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name is fixed by the attribute string, so renaming this property would not
        ''' change the XML, but editing the string would break matching with the service.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("address1")>  _
        Public Property address1() As SearchColumnStringField()
            Get
                Return Me.address1Field
            End Get
            Set
                Me.address1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("address2")>  _
        Public Property address2() As SearchColumnStringField()
            Get
                Return Me.address2Field
            End Get
            Set
                Me.address2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("address3")>  _
        Public Property address3() As SearchColumnStringField()
            Get
                Return Me.address3Field
            End Get
            Set
                Me.address3Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Addressee, attention and phone each exist as general, bill and ship variants; only the
        ''' general variant also has an addressPhone column alongside phone.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("addressee")>  _
        Public Property addressee() As SearchColumnStringField()
            Get
                Return Me.addresseeField
            End Get
            Set
                Me.addresseeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed as a string column array, unlike the select-typed internalId further down, so
        ''' values from the two must be handled differently.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("addressInternalId")>  _
        Public Property addressInternalId() As SearchColumnStringField()
            Get
                Return Me.addressInternalIdField
            End Get
            Set
                Me.addressInternalIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("addressLabel")>  _
        Public Property addressLabel() As SearchColumnStringField()
            Get
                Return Me.addressLabelField
            End Get
            Set
                Me.addressLabelField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("addressPhone")>  _
        Public Property addressPhone() As SearchColumnStringField()
            Get
                Return Me.addressPhoneField
            End Get
            Set
                Me.addressPhoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("altEmail")>  _
        Public Property altEmail() As SearchColumnStringField()
            Get
                Return Me.altEmailField
            End Get
            Set
                Me.altEmailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("altName")>  _
        Public Property altName() As SearchColumnStringField()
            Get
                Return Me.altNameField
            End Get
            Set
                Me.altNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("altPhone")>  _
        Public Property altPhone() As SearchColumnStringField()
            Get
                Return Me.altPhoneField
            End Get
            Set
                Me.altPhoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("attention")>  _
        Public Property attention() As SearchColumnStringField()
            Get
                Return Me.attentionField
            End Get
            Set
                Me.attentionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Billing columns keep the same element naming scheme as their general counterparts with a
        ''' bill prefix; the strings must match the service element names exactly, letter case
        ''' included.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("billAddress1")>  _
        Public Property billAddress1() As SearchColumnStringField()
            Get
                Return Me.billAddress1Field
            End Get
            Set
                Me.billAddress1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("billAddress2")>  _
        Public Property billAddress2() As SearchColumnStringField()
            Get
                Return Me.billAddress2Field
            End Get
            Set
                Me.billAddress2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("billAddress3")>  _
        Public Property billAddress3() As SearchColumnStringField()
            Get
                Return Me.billAddress3Field
            End Get
            Set
                Me.billAddress3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("billAddressee")>  _
        Public Property billAddressee() As SearchColumnStringField()
            Get
                Return Me.billAddresseeField
            End Get
            Set
                Me.billAddresseeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("billAttention")>  _
        Public Property billAttention() As SearchColumnStringField()
            Get
                Return Me.billAttentionField
            End Get
            Set
                Me.billAttentionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("billCity")>  _
        Public Property billCity() As SearchColumnStringField()
            Get
                Return Me.billCityField
            End Get
            Set
                Me.billCityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed as an enum select column array, so assigning an array of string columns here is
        ''' rejected at compile time despite Option Strict Off, because arrays of unrelated element
        ''' types do not convert.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("billCountry")>  _
        Public Property billCountry() As SearchColumnEnumSelectField()
            Get
                Return Me.billCountryField
            End Get
            Set
                Me.billCountryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("billCountryCode")>  _
        Public Property billCountryCode() As SearchColumnStringField()
            Get
                Return Me.billCountryCodeField
            End Get
            Set
                Me.billCountryCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("billPhone")>  _
        Public Property billPhone() As SearchColumnStringField()
            Get
                Return Me.billPhoneField
            End Get
            Set
                Me.billPhoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("billState")>  _
        Public Property billState() As SearchColumnStringField()
            Get
                Return Me.billStateField
            End Get
            Set
                Me.billStateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The billing zip element is billZipCode while the shipping one is shipZip; the names are
        ''' not symmetrical, so code that builds names by swapping prefixes would miss one of them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("billZipCode")>  _
        Public Property billZipCode() As SearchColumnStringField()
            Get
                Return Me.billZipCodeField
            End Get
            Set
                Me.billZipCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("city")>  _
        Public Property city() As SearchColumnStringField()
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("comments")>  _
        Public Property comments() As SearchColumnStringField()
            Get
                Return Me.commentsField
            End Get
            Set
                Me.commentsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The general country column repeats the enum select type of the bill and ship country
        ''' columns; countryCode next to it is a plain string column.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("country")>  _
        Public Property country() As SearchColumnEnumSelectField()
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("countryCode")>  _
        Public Property countryCode() As SearchColumnStringField()
            Get
                Return Me.countryCodeField
            End Get
            Set
                Me.countryCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When no dateCreated element is read, this property keeps Nothing rather than an empty
        ''' array, because the field has no initializer.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("dateCreated")>  _
        Public Property dateCreated() As SearchColumnDateField()
            Get
                Return Me.dateCreatedField
            End Get
            Set
                Me.dateCreatedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("defaultTaxReg")>  _
        Public Property defaultTaxReg() As SearchColumnStringField()
            Get
                Return Me.defaultTaxRegField
            End Get
            Set
                Me.defaultTaxRegField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("email")>  _
        Public Property email() As SearchColumnStringField()
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' entityId is a string column while entityNumber below is a long column, so the two
        ''' identifiers cannot share parsing code.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("entityId")>  _
        Public Property entityId() As SearchColumnStringField()
            Get
                Return Me.entityIdField
            End Get
            Set
                Me.entityIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each item of this array is a long column object; the array length is the number of
        ''' entityNumber elements read, and zero elements leaves the property as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("entityNumber")>  _
        Public Property entityNumber() As SearchColumnLongField()
            Get
                Return Me.entityNumberField
            End Get
            Set
                Me.entityNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Select columns are used for both externalId and internalId, so they share one element
        ''' type with image, subscription and subsidiary.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("externalId")>  _
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("fax")>  _
        Public Property fax() As SearchColumnStringField()
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
            End Set
        End Property
        
        ''' <summary>
        ''' globalSubscriptionStatus is an enum select column while subscriptionStatus further down
        ''' is a boolean column; the two are independent arrays.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("globalSubscriptionStatus")>  _
        Public Property globalSubscriptionStatus() As SearchColumnEnumSelectField()
            Get
                Return Me.globalSubscriptionStatusField
            End Get
            Set
                Me.globalSubscriptionStatusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("image")>  _
        Public Property image() As SearchColumnSelectField()
            Get
                Return Me.imageField
            End Get
            Set
                Me.imageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like every column getter here, this hands back the live array; replacing an item in it
        ''' replaces it in the row.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("internalId")>  _
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean column arrays; because each property is an array, one row may hold more than one
        ''' flag value, and nothing here picks one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("isDefaultBilling")>  _
        Public Property isDefaultBilling() As SearchColumnBooleanField()
            Get
                Return Me.isDefaultBillingField
            End Get
            Set
                Me.isDefaultBillingField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("isDefaultShipping")>  _
        Public Property isDefaultShipping() As SearchColumnBooleanField()
            Get
                Return Me.isDefaultShippingField
            End Get
            Set
                Me.isDefaultShippingField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("isInactive")>  _
        Public Property isInactive() As SearchColumnBooleanField()
            Get
                Return Me.isInactiveField
            End Get
            Set
                Me.isInactiveField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Language, level, permission and type all use the enum select column type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("language")>  _
        Public Property language() As SearchColumnEnumSelectField()
            Get
                Return Me.languageField
            End Get
            Set
                Me.languageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Second date column of the entity row, read and written with the same column class as
        ''' dateCreated and subscriptionDate.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("lastModifiedDate")>  _
        Public Property lastModifiedDate() As SearchColumnDateField()
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("level")>  _
        Public Property level() As SearchColumnEnumSelectField()
            Get
                Return Me.levelField
            End Get
            Set
                Me.levelField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("permission")>  _
        Public Property permission() As SearchColumnEnumSelectField()
            Get
                Return Me.permissionField
            End Get
            Set
                Me.permissionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The general phone column sits apart from altPhone, addressPhone, billPhone and
        ''' shipPhone; each is its own array with its own element name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("phone")>  _
        Public Property phone() As SearchColumnStringField()
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("phoneticName")>  _
        Public Property phoneticName() As SearchColumnStringField()
            Get
                Return Me.phoneticNameField
            End Get
            Set
                Me.phoneticNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shipping address line columns follow the same numbered pattern as the general and
        ''' billing ones.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("shipAddress1")>  _
        Public Property shipAddress1() As SearchColumnStringField()
            Get
                Return Me.shipAddress1Field
            End Get
            Set
                Me.shipAddress1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("shipAddress2")>  _
        Public Property shipAddress2() As SearchColumnStringField()
            Get
                Return Me.shipAddress2Field
            End Get
            Set
                Me.shipAddress2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("shipAddress3")>  _
        Public Property shipAddress3() As SearchColumnStringField()
            Get
                Return Me.shipAddress3Field
            End Get
            Set
                Me.shipAddress3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("shipAddressee")>  _
        Public Property shipAddressee() As SearchColumnStringField()
            Get
                Return Me.shipAddresseeField
            End Get
            Set
                Me.shipAddresseeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("shipAttention")>  _
        Public Property shipAttention() As SearchColumnStringField()
            Get
                Return Me.shipAttentionField
            End Get
            Set
                Me.shipAttentionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("shipCity")>  _
        Public Property shipCity() As SearchColumnStringField()
            Get
                Return Me.shipCityField
            End Get
            Set
                Me.shipCityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The shipping country column is an enum select column, matching billCountry and country.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("shipCountry")>  _
        Public Property shipCountry() As SearchColumnEnumSelectField()
            Get
                Return Me.shipCountryField
            End Get
            Set
                Me.shipCountryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("shipCountryCode")>  _
        Public Property shipCountryCode() As SearchColumnStringField()
            Get
                Return Me.shipCountryCodeField
            End Get
            Set
                Me.shipCountryCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("shipPhone")>  _
        Public Property shipPhone() As SearchColumnStringField()
            Get
                Return Me.shipPhoneField
            End Get
            Set
                Me.shipPhoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("shipState")>  _
        Public Property shipState() As SearchColumnStringField()
            Get
                Return Me.shipStateField
            End Get
            Set
                Me.shipStateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name here is shipZip, not shipZipCode; the property name follows the element
        ''' name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("shipZip")>  _
        Public Property shipZip() As SearchColumnStringField()
            Get
                Return Me.shipZipField
            End Get
            Set
                Me.shipZipField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The state property is a string column array, like billState and shipState.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("state")>  _
        Public Property state() As SearchColumnStringField()
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Subscription is a select column, subscriptionDate a date column and subscriptionStatus a
        ''' boolean column, so the three subscription columns need three column classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("subscription")>  _
        Public Property subscription() As SearchColumnSelectField()
            Get
                Return Me.subscriptionField
            End Get
            Set
                Me.subscriptionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("subscriptionDate")>  _
        Public Property subscriptionDate() As SearchColumnDateField()
            Get
                Return Me.subscriptionDateField
            End Get
            Set
                Me.subscriptionDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("subscriptionStatus")>  _
        Public Property subscriptionStatus() As SearchColumnBooleanField()
            Get
                Return Me.subscriptionStatusField
            End Get
            Set
                Me.subscriptionStatusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("subsidiary")>  _
        Public Property subsidiary() As SearchColumnSelectField()
            Get
                Return Me.subsidiaryField
            End Get
            Set
                Me.subsidiaryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property is named type, matching the element name; it holds enum select column
        ''' objects.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("type")>  _
        Public Property type() As SearchColumnEnumSelectField()
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("zipCode")>  _
        Public Property zipCode() As SearchColumnStringField()
            Get
                Return Me.zipCodeField
            End Get
            Set
                Me.zipCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With only XmlArrayItemAttribute, the array is written inside a wrapper element named
        ''' after the property, customFieldList, and each item as a customField element in the core
        ''' namespace. IsNullable false means a Nothing item is written with no element rather than
        ''' an element flagged as nil. Nothing omits the wrapper, while an empty array writes an
        ''' empty wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=false)>  _
        Public Property customFieldList() As SearchColumnCustomField()
            Get
                ' Returns the live array, so callers adding values must assign a new, larger array
                ' through the setter; arrays cannot grow in place.
                Return Me.customFieldListField
            End Get
            Set
                ' Because the wrapper name comes from this property's name, renaming the property
                ' would change the XML even though the item name is fixed by the attribute.
                Me.customFieldListField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class InventoryDetailSearchRowBasic
        Inherits SearchRowBasic
        
        ''' <summary>
        ''' The inventory detail row has six columns, all arrays; four use the select column type,
        ''' one uses a double column and one a status select.
        ''' </summary>
        Private binNumberField() As SearchColumnSelectField
        
        ''' <summary>
        ''' External and internal identifiers are select columns here, as in the entity row.
        ''' </summary>
        Private externalIdField() As SearchColumnSelectField
        
        Private internalIdField() As SearchColumnSelectField
        
        Private inventoryNumberField() As SearchColumnSelectField
        
        ''' <summary>
        ''' quantity is the only numeric column in this row and uses the double column type, so
        ''' fractional quantities can be carried.
        ''' </summary>
        Private quantityField() As SearchColumnDoubleField
        
        Private statusField() As SearchColumnSelectField
        
        ''' <summary>
        ''' Each binNumber element read becomes one item of this array; absence leaves it as
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("binNumber")>  _
        Public Property binNumber() As SearchColumnSelectField()
            Get
                ' Returns the stored array reference unchanged.
                Return Me.binNumberField
            End Get
            Set
                ' Accepts any array, including Nothing or an empty one; both produce no binNumber
                ' elements on output.
                Me.binNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Element name is fixed by the attribute, matching the same element name used in the
        ''' entity row.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("externalId")>  _
        Public Property externalId() As SearchColumnSelectField()
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("internalId")>  _
        Public Property internalId() As SearchColumnSelectField()
            Get
                Return Me.internalIdField
            End Get
            Set
                Me.internalIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' inventoryNumber is a select column array, so its items share a column class with
        ''' binNumber and status.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("inventoryNumber")>  _
        Public Property inventoryNumber() As SearchColumnSelectField()
            Get
                Return Me.inventoryNumberField
            End Get
            Set
                Me.inventoryNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are double columns; the serializer builds one per quantity element read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("quantity")>  _
        Public Property quantity() As SearchColumnDoubleField()
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' status is typed as a select column array, not an enum select column.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("status")>  _
        Public Property status() As SearchColumnSelectField()
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:common_2021_1.platform.webservices.netsuite.com")>  _
    Partial Public Class CustomSearchRowBasic
        
        ''' <summary>
        ''' Holds the customization reference that identifies which custom search the paired basic
        ''' row belongs to; it starts as Nothing.
        ''' </summary>
        Private customizationRefField As CustomizationRef
        
        ''' <summary>
        ''' Declared with the base row type so any basic row subclass, such as the entity or
        ''' inventory detail row above, can be stored here.
        ''' </summary>
        Private searchRowBasicField As SearchRowBasic
        
        ''' <summary>
        ''' No attribute names this element, so it is written as customizationRef taken from the
        ''' property name; renaming the property changes the XML.
        ''' </summary>
        Public Property customizationRef() As CustomizationRef
            Get
                ' Returns the stored reference unchanged; Nothing when none was set or read.
                Return Me.customizationRefField
            End Get
            Set
                Me.customizationRefField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property type is the base row class, so code reading it must test or cast to the
        ''' concrete row subclass before reaching its columns. The element name comes from the
        ''' property name.
        ''' </summary>
        Public Property searchRowBasic() As SearchRowBasic
            Get
                ' Hands back the stored row object itself, so edits to its columns change this
                ' holder's row.
                Return Me.searchRowBasicField
            End Get
            Set
                ' Stores any SearchRowBasic subclass instance; no check ties it to the
                ' customization reference above.
                Me.searchRowBasicField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:financial_2021_1.transactions.webservices.netsuite.com")>  _
    Partial Public Class BudgetSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' The budget row pairs one basic row with custom search join rows; unlike most rows below
        ''' it has no typed join rows. Its elements use the financial namespace from
        ''' XmlTypeAttribute, while the other record rows below use the accounting one.
        ''' </summary>
        Private basicField As BudgetSearchRowBasic
        
        ''' <summary>
        ''' Array of holders, each pairing a customization reference with a basic row; several may
        ''' be present for one budget row.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic
        
        ''' <summary>
        ''' Single object, not an array, so at most one basic element is kept; written as basic from
        ''' the property name and omitted when Nothing.
        ''' </summary>
        Public Property basic() As BudgetSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each holder becomes its own customSearchJoin element with no wrapper; Nothing and an
        ''' empty array both write none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                ' Returns the live array of holders.
                Return Me.customSearchJoinField
            End Get
            Set
                ' Stores the caller's array reference as given.
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class MerchandiseHierarchyNodeSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Basic columns of the hierarchy node itself.
        ''' </summary>
        Private basicField As MerchandiseHierarchyNodeSearchRowBasic
        
        ''' <summary>
        ''' Same type as the basic row above, so only the element name tells the node's own columns
        ''' from its parent's; swapping the two assignments would compile and silently mix them up.
        ''' </summary>
        Private parentNodeJoinField As MerchandiseHierarchyNodeSearchRowBasic
        
        ''' <summary>
        ''' Element name basic comes from the property name; Nothing writes no element.
        ''' </summary>
        Public Property basic() As MerchandiseHierarchyNodeSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Parent node columns travel in a parentNodeJoin element named after this property.
        ''' </summary>
        Public Property parentNodeJoin() As MerchandiseHierarchyNodeSearchRowBasic
            Get
                Return Me.parentNodeJoinField
            End Get
            Set
                Me.parentNodeJoinField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PaymentOptionSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Basic columns of the payment option record.
        ''' </summary>
        Private basicField As PaymentOptionSearchRowBasic
        
        ''' <summary>
        ''' Joined transaction columns; the same transaction basic row type is also used by several
        ''' other rows below.
        ''' </summary>
        Private transactionJoinField As TransactionSearchRowBasic
        
        ''' <summary>
        ''' Single basic row; written only when set.
        ''' </summary>
        Public Property basic() As PaymentOptionSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a transactionJoin element from the property name; Nothing leaves it out.
        ''' </summary>
        Public Property transactionJoin() As TransactionSearchRowBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class PaymentInstrumentSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Basic columns of the payment instrument record.
        ''' </summary>
        Private basicField As PaymentInstrumentSearchRowBasic
        
        ''' <summary>
        ''' Joined customer columns, typed with the customer basic row.
        ''' </summary>
        Private customerJoinField As CustomerSearchRowBasic
        
        ''' <summary>
        ''' Joined transaction columns, sharing their type with the payment option and bill of
        ''' materials rows.
        ''' </summary>
        Private transactionJoinField As TransactionSearchRowBasic
        
        ''' <summary>
        ''' Returns or stores the basic row reference without copying.
        ''' </summary>
        Public Property basic() As PaymentInstrumentSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Element name customerJoin comes from this property's name.
        ''' </summary>
        Public Property customerJoin() As CustomerSearchRowBasic
            Get
                Return Me.customerJoinField
            End Get
            Set
                Me.customerJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' transactionJoin element; independent of customerJoin, so either, both or neither may be
        ''' set.
        ''' </summary>
        Public Property transactionJoin() As TransactionSearchRowBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class BomRevisionSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Basic columns of the bill of materials revision.
        ''' </summary>
        Private basicField As BomRevisionSearchRowBasic
        
        ''' <summary>
        ''' The parent bill of materials is carried as a basic row, not as a full BomSearchRow, so
        ''' its own joins are not included.
        ''' </summary>
        Private billOfMaterialsJoinField As BomSearchRowBasic
        
        ''' <summary>
        ''' Component columns, typed with a basic row distinct from the revision's own basic row.
        ''' </summary>
        Private componentJoinField As BomRevisionComponentSearchRowBasic
        
        ''' <summary>
        ''' Transaction columns joined to this revision.
        ''' </summary>
        Private transactionJoinField As TransactionSearchRowBasic
        
        ''' <summary>
        ''' Custom search rows attached to this revision, kept as an array of holders.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic
        
        ''' <summary>
        ''' basic element named from the property; single object.
        ''' </summary>
        Public Property basic() As BomRevisionSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as billOfMaterialsJoin; renaming the property would rename the element.
        ''' </summary>
        Public Property billOfMaterialsJoin() As BomSearchRowBasic
            Get
                Return Me.billOfMaterialsJoinField
            End Get
            Set
                Me.billOfMaterialsJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds one component row object, not an array, so a single componentJoin element is kept
        ''' per revision row.
        ''' </summary>
        Public Property componentJoin() As BomRevisionComponentSearchRowBasic
            Get
                Return Me.componentJoinField
            End Get
            Set
                Me.componentJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' transactionJoin element, same type as the other transaction joins in this file.
        ''' </summary>
        Public Property transactionJoin() As TransactionSearchRowBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each holder becomes a separate customSearchJoin element, in the order of the array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class BomSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Basic columns of the bill of materials record.
        ''' </summary>
        Private basicField As BomSearchRowBasic
        
        ''' <summary>
        ''' Assembly item columns joined to the bill of materials.
        ''' </summary>
        Private assemblyItemJoinField As AssemblyItemBomSearchRowBasic
        
        ''' <summary>
        ''' Typed with the revision basic row, mirroring how the revision row refers back to this
        ''' record through its basic row; neither side nests the other's full row.
        ''' </summary>
        Private revisionJoinField As BomRevisionSearchRowBasic
        
        ''' <summary>
        ''' Joined transaction columns.
        ''' </summary>
        Private transactionJoinField As TransactionSearchRowBasic
        
        ''' <summary>
        ''' Array of custom search holders for this record.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic
        
        ''' <summary>
        ''' Single basic row written as basic.
        ''' </summary>
        Public Property basic() As BomSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' assemblyItemJoin element named from the property.
        ''' </summary>
        Public Property assemblyItemJoin() As AssemblyItemBomSearchRowBasic
            Get
                Return Me.assemblyItemJoinField
            End Get
            Set
                Me.assemblyItemJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' revisionJoin holds at most one revision's columns per row.
        ''' </summary>
        Public Property revisionJoin() As BomRevisionSearchRowBasic
            Get
                Return Me.revisionJoinField
            End Get
            Set
                Me.revisionJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when set; Nothing omits transactionJoin.
        ''' </summary>
        Public Property transactionJoin() As TransactionSearchRowBasic
            Get
                Return Me.transactionJoinField
            End Get
            Set
                Me.transactionJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Repeated customSearchJoin elements, no wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class TaxTypeSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Basic columns of the tax type record.
        ''' </summary>
        Private basicField As TaxTypeSearchRowBasic
        
        ''' <summary>
        ''' The user join is typed with the employee basic row.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic
        
        ''' <summary>
        ''' basic element from the property name.
        ''' </summary>
        Public Property basic() As TaxTypeSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Element name userJoin comes from the property, while the object inside is an employee
        ''' basic row.
        ''' </summary>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class SalesTaxItemSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Basic columns of the sales tax item.
        ''' </summary>
        Private basicField As SalesTaxItemSearchRowBasic
        
        ''' <summary>
        ''' Tax type columns joined to the item, using the same basic row type as
        ''' TaxTypeSearchRow.basic.
        ''' </summary>
        Private taxTypeJoinField As TaxTypeSearchRowBasic
        
        ''' <summary>
        ''' User columns, again as an employee basic row.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic
        
        ''' <summary>
        ''' Custom search holders attached to the sales tax item.
        ''' </summary>
        Private customSearchJoinField() As CustomSearchRowBasic
        
        ''' <summary>
        ''' Single basic row; Nothing writes no element.
        ''' </summary>
        Public Property basic() As SalesTaxItemSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as taxTypeJoin from the property name.
        ''' </summary>
        Public Property taxTypeJoin() As TaxTypeSearchRowBasic
            Get
                Return Me.taxTypeJoinField
            End Get
            Set
                Me.taxTypeJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' userJoin element; shares its type with the user joins of the tax type and tax group
        ''' rows.
        ''' </summary>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each holder becomes its own customSearchJoin element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("customSearchJoin")>  _
        Public Property customSearchJoin() As CustomSearchRowBasic()
            Get
                Return Me.customSearchJoinField
            End Get
            Set
                Me.customSearchJoinField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class TaxGroupSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Basic columns of the tax group record.
        ''' </summary>
        Private basicField As TaxGroupSearchRowBasic
        
        ''' <summary>
        ''' User columns as an employee basic row.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic
        
        ''' <summary>
        ''' basic element from the property name.
        ''' </summary>
        Public Property basic() As TaxGroupSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' userJoin element; Nothing omits it.
        ''' </summary>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:accounting_2021_1.lists.webservices.netsuite.com")>  _
    Partial Public Class ConsolidatedExchangeRateSearchRow
        Inherits SearchRow
        
        ''' <summary>
        ''' Basic columns of the consolidated exchange rate.
        ''' </summary>
        Private basicField As ConsolidatedExchangeRateSearchRowBasic
        
        ''' <summary>
        ''' Source subsidiary columns; shares its type with toSubsidiaryJoinField, so only the field
        ''' tells source from target.
        ''' </summary>
        Private fromSubsidiaryJoinField As SubsidiarySearchRowBasic
        
        ''' <summary>
        ''' Accounting period columns joined to the rate.
        ''' </summary>
        Private periodJoinField As AccountingPeriodSearchRowBasic
        
        ''' <summary>
        ''' Target subsidiary columns, same type as the source subsidiary join.
        ''' </summary>
        Private toSubsidiaryJoinField As SubsidiarySearchRowBasic
        
        ''' <summary>
        ''' User columns as an employee basic row.
        ''' </summary>
        Private userJoinField As EmployeeSearchRowBasic
        
        ''' <summary>
        ''' Single basic row written as basic.
        ''' </summary>
        Public Property basic() As ConsolidatedExchangeRateSearchRowBasic
            Get
                Return Me.basicField
            End Get
            Set
                Me.basicField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as fromSubsidiaryJoin; assigning a target subsidiary here would compile, since
        ''' both joins take the same type.
        ''' </summary>
        Public Property fromSubsidiaryJoin() As SubsidiarySearchRowBasic
            Get
                Return Me.fromSubsidiaryJoinField
            End Get
            Set
                Me.fromSubsidiaryJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' periodJoin element named from the property.
        ''' </summary>
        Public Property periodJoin() As AccountingPeriodSearchRowBasic
            Get
                Return Me.periodJoinField
            End Get
            Set
                Me.periodJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as toSubsidiaryJoin; keep it distinct from fromSubsidiaryJoin when building or
        ''' reading rows.
        ''' </summary>
        Public Property toSubsidiaryJoin() As SubsidiarySearchRowBasic
            Get
                Return Me.toSubsidiaryJoinField
            End Get
            Set
                Me.toSubsidiaryJoinField = value
            End Set
        End Property
        
        ''' <summary>
        ''' userJoin element; Nothing leaves it out of the XML.
        ''' </summary>
        Public Property userJoin() As EmployeeSearchRowBasic
            Get
                Return Me.userJoinField
            End Get
            Set
                Me.userJoinField = value
            End Set
        End Property
    End Class
    
End Namespace
