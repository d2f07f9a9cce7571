' Defines XML-serializable data types for sales order sublists in the sales transactions
' namespace. Three list classes each wrap an array of entries, written as repeated child elements,
' plus a replaceAll XML attribute that starts out true. SalesOrderSalesTeam holds two record
' references and two value-typed fields. Each of those value-typed fields is paired with a
' Specified flag that decides whether XmlSerializer writes it. The classes hold their state only
' in private backing fields behind plain property accessors.
Namespace com.netsuite.webservices
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class SalesOrderSalesTeamList
        
        ''' <summary>
        ''' The XmlElement mapping on the property writes each array entry as its own salesTeam
        ''' element with no wrapper element around them. A Nothing array produces no salesTeam
        ''' elements at all.
        ''' </summary>
        Private salesTeamField() As SalesOrderSalesTeam
        
        ''' <summary>
        ''' The initializer must stay equal to the DefaultValue(true) on the property. XmlSerializer
        ''' leaves out the attribute when the value is true, and when the attribute is absent on
        ''' read, the field keeps this initial value. If the two differed, a round trip would
        ''' silently change the flag.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("salesTeam")>  _
        Public Property salesTeam() As SalesOrderSalesTeam()
            Get
                ' The stored array is returned directly, so a caller that changes its elements
                ' also changes what gets serialized.
                Return Me.salesTeamField
            End Get
            Set
                Me.salesTeamField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class SalesOrderSalesTeam
        
        ''' <summary>
        ''' Both reference fields are written only when they are not Nothing, so leaving one unset
        ''' omits its element.
        ''' </summary>
        Private employeeField As RecordRef
        
        Private salesRoleField As RecordRef
        
        ''' <summary>
        ''' This is a value type, so it can't be Nothing. Whether it is written depends only on
        ''' isPrimaryFieldSpecified. For example, isPrimary = True with the flag left False sends no
        ''' isPrimary element at all.
        ''' </summary>
        Private isPrimaryField As Boolean
        
        ''' <summary>
        ''' When reading, XmlSerializer sets this flag to True if an isPrimary element was present.
        ''' That lets a caller tell an explicit False from an absent value.
        ''' </summary>
        Private isPrimaryFieldSpecified As Boolean
        
        ''' <summary>
        ''' The value 0.0 is indistinguishable from "not set" without its flag. For example,
        ''' contribution = 50.0 with contributionFieldSpecified False writes nothing for this field.
        ''' </summary>
        Private contributionField As Double
        
        ''' <summary>
        ''' This must be set to True together with contribution, or the assigned amount never
        ''' reaches the XML.
        ''' </summary>
        Private contributionFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property employee() As RecordRef
            Get
                Return Me.employeeField
            End Get
            Set
                Me.employeeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property salesRole() As RecordRef
            Get
                Return Me.salesRoleField
            End Get
            Set
                Me.salesRoleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property isPrimary() As Boolean
            Get
                Return Me.isPrimaryField
            End Get
            Set
                Me.isPrimaryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isPrimarySpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML; it only steers whether isPrimary
                ' is emitted.
                Return Me.isPrimaryFieldSpecified
            End Get
            Set
                Me.isPrimaryFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property contribution() As Double
            Get
                Return Me.contributionField
            End Get
            Set
                Me.contributionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property contributionSpecified() As Boolean
            Get
                Return Me.contributionFieldSpecified
            End Get
            Set
                Me.contributionFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class SalesOrderPartnersList
        
        ''' <summary>
        ''' Each entry is written as a repeated partners element. The element name matches the
        ''' property, not the element type.
        ''' </summary>
        Private partnersField() As Partners
        
        ''' <summary>
        ''' This keeps the same initializer and DefaultValue pairing as the sales team list, so only
        ''' replaceAll="false" ever appears in the output.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("partners")>  _
        Public Property partners() As Partners()
            Get
                Return Me.partnersField
            End Get
            Set
                Me.partnersField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:sales_2021_1.transactions.webservices.netsuite.com")>  _
    Public Class SalesOrderItemList
        
        ''' <summary>
        ''' Entries are written as repeated item elements in array order.
        ''' </summary>
        Private itemField() As SalesOrderItem
        
        ''' <summary>
        ''' Its default is true, matching the DefaultValue attribute. Set it to False explicitly to
        ''' emit the attribute at all.
        ''' </summary>
        Private replaceAllField As Boolean = true
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("item")>  _
        Public Property item() As SalesOrderItem()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set
                Me.replaceAllField = value
            End Set
        End Property
    End Class
    
End Namespace
