' Declares data classes for job and entity-group records in the relationships namespace, shaped
' for System.Xml.Serialization.XmlSerializer to read and write. Each "List" class wraps an array
' of row objects plus a replaceAll flag, and a parent record holds such a list, so data flows from
' the record through its list to its rows. Many properties are paired with an ignored "Specified"
' Boolean that the serializer consults, so callers must set both the value and its flag for the
' value to be written. The classes hold no logic and share no state.
Namespace com.netsuite.webservices
''' <summary>
''' Row with a period reference, a percentage and free-text comments. percent is written only when
''' percentSpecified is True, while period and comments are left out when they are Nothing.
''' </summary>
<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>
Public Class JobPercentCompleteOverride
    Public Property period As RecordRef
    Public Property percent As Double
    ''' <summary>
    ''' XmlIgnore keeps this flag out of the XML. The serializer reads it by naming convention to
    ''' decide whether to emit percent, and sets it to True when percent is present on input. For
    ''' example, percent = 50 with the flag False produces no percent element at all.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()>
    Public Property percentSpecified As Boolean
    Public Property comments As String
End Class

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>
Public Class JobResourcesList
    ''' <summary>
    ''' XmlElementAttribute on an array writes each item as a sibling jobResources element directly
    ''' inside the list element, with no extra wrapper around them. An array left as Nothing writes
    ''' no items.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("jobResources")>
    Public Property jobResources As JobResources()
    ''' <summary>
    ''' Because DefaultValue matches the initializer, the serializer omits the attribute while it is
    ''' True and writes replaceAll="false" only when a caller sets it False. Input that lacks the
    ''' attribute deserializes to True because of the initializer.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),
     System.ComponentModel.DefaultValueAttribute(True)>
    Public Property replaceAll As Boolean = True
End Class

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>
Public Class JobResources
    Public Property jobResource As RecordRef
    Public Property email As String
    Public Property role As RecordRef
End Class

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>
Public Class JobPlStatementList
    ''' <summary>
    ''' The same inline-array rule applies here: every JobPlStatement becomes its own jobPlStatement
    ''' element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("jobPlStatement")>
    Public Property jobPlStatement As JobPlStatement()
    <System.Xml.Serialization.XmlAttributeAttribute(),
     System.ComponentModel.DefaultValueAttribute(True)>
    Public Property replaceAll As Boolean = True
End Class


<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>
Public Class JobAddressbookList
    <System.Xml.Serialization.XmlElementAttribute("addressbook")>
    Public Property addressbook As JobAddressbook()
    <System.Xml.Serialization.XmlAttributeAttribute(),
     System.ComponentModel.DefaultValueAttribute(True)>
    Public Property replaceAll As Boolean = True
End Class

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>
Public Class JobAddressbook
    ''' <summary>
    ''' Each Boolean here travels with its own Specified flag, so a row can state False explicitly
    ''' (value False, flag True) or leave the field out entirely (flag False). These two cases
    ''' differ on the wire.
    ''' </summary>
    Public Property defaultShipping As Boolean
    <System.Xml.Serialization.XmlIgnore()>
    Public Property defaultShippingSpecified As Boolean
    Public Property defaultBilling As Boolean
    <System.Xml.Serialization.XmlIgnore()>
    Public Property defaultBillingSpecified As Boolean
    Public Property isResidential As Boolean
    <System.Xml.Serialization.XmlIgnore()>
    Public Property isResidentialSpecified As Boolean
    Public Property label As String
    ''' <summary>
    ''' Unlike the internalId of EntityGroup, this one has no XmlAttribute, so it is written as a
    ''' child element of the addressbook row.
    ''' </summary>
    Public Property internalId As String
    Public Property addressbookAddress As Address
End Class

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>
Public Class JobMilestonesList
    <System.Xml.Serialization.XmlElementAttribute("milestones")>
    Public Property milestones As JobMilestones()
    <System.Xml.Serialization.XmlAttributeAttribute(),
     System.ComponentModel.DefaultValueAttribute(True)>
    Public Property replaceAll As Boolean = True
End Class

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>
Public Class JobMilestones
    Public Property milestoneName As String
    Public Property milestoneOrder As String
    ''' <summary>
    ''' A DateTime cannot be Nothing, so milestoneEstCompleteSpecified is the only way to omit it.
    ''' With the flag False, the default DateTime value is never sent.
    ''' </summary>
    Public Property milestoneEstComplete As DateTime
    <System.Xml.Serialization.XmlIgnore()>
    Public Property milestoneEstCompleteSpecified As Boolean
    Public Property milestoneCompleted As Boolean
    <System.Xml.Serialization.XmlIgnore()>
    Public Property milestoneCompletedSpecified As Boolean
    Public Property milestoneComments As String
End Class

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>
Public Class JobCreditCardsList
    <System.Xml.Serialization.XmlElementAttribute("creditCards")>
    Public Property creditCards As JobCreditCards()
    <System.Xml.Serialization.XmlAttributeAttribute(),
     System.ComponentModel.DefaultValueAttribute(True)>
    Public Property replaceAll As Boolean = True
End Class

<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>
Public Class JobCreditCards
    Public Property internalId As String
    Public Property ccNumber As String
    ''' <summary>
    ''' As with the milestone date, ccExpireDate and validFrom are emitted only when their Specified
    ''' flags are True. String members such as ccNumber are simply skipped when Nothing.
    ''' </summary>
    Public Property ccExpireDate As DateTime
    <System.Xml.Serialization.XmlIgnore()>
    Public Property ccExpireDateSpecified As Boolean
    Public Property ccName As String
    Public Property paymentMethod As RecordRef
    Public Property ccMemo As String
    Public Property ccDefault As Boolean
    <System.Xml.Serialization.XmlIgnore()>
    Public Property ccDefaultSpecified As Boolean
    Public Property debitCardIssueNo As String
    Public Property validFrom As DateTime
    <System.Xml.Serialization.XmlIgnore()>
    Public Property validFromSpecified As Boolean
End Class

''' <summary>
''' Group record built on Record. Its scalar members are elements, its identifiers are XML
''' attributes, and its custom fields sit in a nested list from the core namespace.
''' </summary>
<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:relationships_2021_1.lists.webservices.netsuite.com")>
Public Class EntityGroup
    Inherits Record

    Public Property groupName As String

    Public Property groupType As EntityGroupType

    ''' <summary>
    ''' groupType and parentGroupType each have their own flag, so setting one does not cause the
    ''' other to be written.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property groupTypeSpecified As Boolean

    Public Property email As String

    Public Property groupOwner As RecordRef

    Public Property isSavedSearch As Boolean

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property isSavedSearchSpecified As Boolean

    Public Property parentGroupType As EntityGroupType

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property parentGroupTypeSpecified As Boolean

    Public Property savedSearch As RecordRef

    Public Property isSalesTeam As Boolean

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property isSalesTeamSpecified As Boolean

    Public Property comments As String

    Public Property isPrivate As Boolean

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property isPrivateSpecified As Boolean

    Public Property restrictionGroup As RecordRef

    Public Property isInactive As Boolean

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property isInactiveSpecified As Boolean

    Public Property isSalesRep As Boolean

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property isSalesRepSpecified As Boolean

    Public Property isSupportRep As Boolean

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property isSupportRepSpecified As Boolean

    Public Property isProductTeam As Boolean

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property isProductTeamSpecified As Boolean

    Public Property isFunctionalTeam As Boolean

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property isFunctionalTeamSpecified As Boolean

    Public Property issueRole As RecordRef

    Public Property isManufacturingWorkCenter As Boolean

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property isManufacturingWorkCenterSpecified As Boolean

    Public Property subsidiary As RecordRef

    ''' <summary>
    ''' For example, machineResources = 0 with machineResourcesSpecified False sends nothing,
    ''' whereas the same 0 with the flag True sends an explicit 0 element.
    ''' </summary>
    Public Property machineResources As Double

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property machineResourcesSpecified As Boolean

    Public Property laborResources As Double

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property laborResourcesSpecified As Boolean

    Public Property workCalendar As RecordRef

    ''' <summary>
    ''' XmlArrayItem makes customFieldList a wrapper element whose children are each named
    ''' customField in the core namespace rather than the relationships namespace. Because
    ''' IsNullable is False, null entries are not written with an xsi:nil marker.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("customField", [Namespace]:="urn:core_2021_1.platform.webservices.netsuite.com", IsNullable:=False)>
    Public Property customFieldList As CustomFieldRef()

    ''' <summary>
    ''' internalId and externalId are written as attributes on the group element itself, not as
    ''' child elements, and are left off when Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property internalId As String

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property externalId As String
End Class
End Namespace
