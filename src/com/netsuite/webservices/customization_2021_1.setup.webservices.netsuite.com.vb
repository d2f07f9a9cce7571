' Carries label translations for a custom record as objects that XmlSerializer can read and write.
' CustomRecordTranslationsList holds an array of CustomRecordTranslations entries and a replaceAll
' flag. Each entry pairs a locale value with language and label strings. Neither class has logic
' of its own, so locale is emitted only when the caller also sets localeSpecified.
Option Strict On
Option Explicit On


Namespace com.netsuite.webservices

    ''' <summary>
    ''' XmlType qualifies the element names of both classes with the setup customization namespace.
    ''' Serializable also lets the private fields travel through .NET runtime serialization.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customization_2021_1.setup.webservices.netsuite.com")>  _
    Public Class CustomRecordTranslationsList

        ''' <summary>
        ''' The property uses XmlElement, so entries are written as repeated sibling
        ''' customRecordTranslations elements with no wrapper, and a Nothing array writes none.
        ''' </summary>
        Private customRecordTranslationsField() As CustomRecordTranslations

        ''' <summary>
        ''' This starts True to match DefaultValue(True), so a fresh list omits the attribute. Only
        ''' after it is set to False does replaceAll="false" appear.
        ''' </summary>
        Private replaceAllField As Boolean = True

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("customRecordTranslations")>  _
        Public Property customRecordTranslations() As CustomRecordTranslations()
            Get
                Return Me.customRecordTranslationsField
            End Get
            Set(ByVal value As CustomRecordTranslations())
                Me.customRecordTranslationsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(True)>  _
        Public Property replaceAll() As Boolean
            Get
                Return Me.replaceAllField
            End Get
            Set(ByVal value As Boolean)
                Me.replaceAllField = value
            End Set
        End Property

    End Class

    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:customization_2021_1.setup.webservices.netsuite.com")>  _
    Public Class CustomRecordTranslations

        Private localeField As Language

        ''' <summary>
        ''' locale is written only when this flag is True, and reading a locale element sets it
        ''' True.
        ''' </summary>
        Private localeFieldSpecified As Boolean

        Private languageField As String

        Private labelField As String

        '''<remarks/>
        Public Property locale() As Language
            Get
                Return Me.localeField
            End Get
            Set(ByVal value As Language)
                Me.localeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property localeSpecified() As Boolean
            Get
                Return Me.localeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.localeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property language() As String
            Get
                Return Me.languageField
            End Get
            Set(ByVal value As String)
                Me.languageField = value
            End Set
        End Property

        '''<remarks/>
        Public Property label() As String
            Get
                Return Me.labelField
            End Get
            Set(ByVal value As String)
                Me.labelField = value
            End Set
        End Property

    End Class

End Namespace
