Imports System.Xml
''' <summary>
''' Direct glass orders: a list of glass lites, hardware lines and third party lines (tDirect).
''' The configuration is kept as XML like the other series; its BOM is priced as the Pacific
''' lites and parts are.
''' </summary>
Module mDirectGlass
    Private ReadOnly inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
    ''' <summary>
    ''' The mPacific settings a customer's direct order defaults hold.
    ''' </summary>
    Private ReadOnly defaultNames() As String = {"optNORREVO", "optHDColor", "optGLColor", "GTW_Standard",
        "A_HD_SQ_DEEP", "B_HD_MM", "C_SD_MM_CRL", "D_SD_MM", "E_SD_PV", "H_HD_PV", "K_SD_MM_DEEP", "M_HD_SQ", "R_HD_MM_DEEP",
        "GTW_U", "GTW_V", "GTW_O", "GTW_1O", "GTW_2O", "GTG_135_M", "GTG_90_M", "GTG_90_FACE", "GTG_90_RTN", "GTG_180", "GTG_180F", "SLOT"}

#Region "BOM"
    ''' <summary>
    ''' Builds unitBOM from a direct order: one hardware set-up with the hardware lines priced from
    ''' the parts list and the third party lines at their own list price, and one assembly per lite
    ''' priced as the Pacific lites are.
    ''' </summary>
    Public Sub CalculateDirectGlassBOM(ByVal cfg As tDirect)
        hasMissingPart = False
        If NS_Parts Is Nothing Then NS_Parts = dbNS_Parts()
        Dim discount As Single = 1
        If customer IsNot Nothing Then discount = dbl(customer(10))
        unitBOM = New qeBOM("SHWD-" & SerialNum, "Direct Glass Order", discount)

        If cfg.hardware.Length > 0 OrElse cfg.thirdparty.Length > 0 Then
            Dim prc As Double = 0
            Dim hw As New qeBOM("HRDWR-" & SerialNum, "Direct Glass Hardware", discount)
            For Each h In cfg.hardware
                mHeavyPartsCalculation.addBomItem(hw, h.part, h.quantity, prc, h.comment)
            Next
            For Each c In cfg.thirdparty
                hw.addItem(c.part, c.desc, c.quantity, c.UOM, c.listPrice, Math.Round(c.listPrice * discount, 2), "", c.comment)
                prc += c.quantity * c.listPrice
            Next
            unitBOM.AddBom(hw, prc)
        End If

        ' setGlassItems appends to CustGLs and adds each lite's assembly to unitBOM.
        ReDim mHeavyPartsCalculation.CustGLs(-1)
        For Each lite In cfg.panels
            If lite IsNot Nothing AndAlso lite.panel IsNot Nothing Then mHeavyPartsCalculation.setGlassItems(lite)
        Next
    End Sub
#End Region

#Region "Save / Open"
    ''' <summary>
    ''' Writes a direct order under a DirectConfig root: the lites (each with the class and the
    ''' values of its drawing), the hardware and the third party lines. DirectConfigOpen reads it
    ''' back.
    ''' </summary>
    Public Sub DirectConfigSave(ByVal File As String, ByVal cfg As tDirect)
        Dim xml As New XmlDocument
        xml.LoadXml("<DirectConfig/>")
        Dim root As XmlNode = xml.SelectSingleNode("//DirectConfig")
        addElement(xml, root, "Configuration", "Direct")
        addElement(xml, root, "Creator", MyUser(1))
        addElement(xml, root, "CreatedDate", Today.ToString("M/d/yy"))
        addElement(xml, root, "modifiedDescription", modifiedDescription)
        addElement(xml, root, "optNORREVO", optNORREVO)
        addList(xml, root, "Panels", cfg.panels)
        addList(xml, root, "Hardware", cfg.hardware)
        addList(xml, root, "ThirdParty", cfg.thirdparty)
        xml.Save(File)
    End Sub
    ''' <summary>
    ''' Reads a file written by DirectConfigSave; a file of another kind gives Nothing.
    ''' </summary>
    Public Function DirectConfigOpen(ByVal File As String) As tDirect
        Dim xml As New XmlDocument
        xml.XmlResolver = Nothing
        xml.Load(File)
        Dim x As XmlNode = xml
        Dim root As XmlNode = xml.SelectSingleNode("//DirectConfig")
        If root Is Nothing OrElse readNode(x, "Configuration") <> "Direct" Then
            MsgBox("Configuration: " & readNode(x, "Configuration") & vbCrLf & "Invalid Configuration Type for this form", vbInformation, "Configuration Load")
            Return Nothing
        End If
        modifiedDescription = readNode(root, "modifiedDescription")
        optNORREVO = readNode(root, "optNORREVO", "False")
        Dim cfg As New tDirect
        cfg.panels = readValue(root.SelectSingleNode("Panels"), GetType(mShowerUnit.glsLite()))
        cfg.hardware = readValue(root.SelectSingleNode("Hardware"), GetType(hdwItem()))
        cfg.thirdparty = readValue(root.SelectSingleNode("ThirdParty"), GetType(CSItem()))
        Return cfg
    End Function
    ''' <summary>
    ''' Opens the saved direct order SerialNum: each lite in turn in frmDirectGlassItem, then the
    ''' order is saved again with its BOM, priced for its customer.
    ''' </summary>
    Public Sub DirectConfigEdit(ByVal File As String)
        Dim cfg As tDirect = DirectConfigOpen(File)
        If cfg Is Nothing Then Exit Sub
        For i = 0 To cfg.panels.Length - 1
            If cfg.panels(i) Is Nothing Then Continue For
            Dim frm As New frmDirectGlassItem
            frm.thisItem = cfg.panels(i)
            frm.ShowDialog()
            cfg.panels(i) = frm.thisItem
            frm.Dispose()
        Next
        DirectConfigSave(File, cfg)
        dbConfigUpdate(SerialNum, File)
        Dim cust As String = dbConfig(SerialNum)(ConfigData.Customer)
        If cust <> "" Then customer = dbCustomer(cust)
        CalculateDirectGlassBOM(cfg)
        SaveBOM(SerialNum, "Direct")
    End Sub
    Private Sub addList(xml As XmlDocument, root As XmlNode, name As String, items As Array)
        Dim el As XmlElement = xml.CreateElement(name)
        root.AppendChild(el)
        writeValue(xml, el, items)
    End Sub
    Private Function isSimple(t As Type) As Boolean
        Return t.IsPrimitive OrElse t.IsEnum OrElse t Is GetType(String) OrElse t Is GetType(Decimal) OrElse t Is GetType(Date)
    End Function
    ''' <summary>
    ''' Writes v into el: a plain value as text (an enum as its number), an array as Item
    ''' children, anything else as one child a public field with its class in the "type"
    ''' attribute. Pictures are left out; the lite is drawn again from its values.
    ''' </summary>
    Private Sub writeValue(xml As XmlDocument, el As XmlElement, v As Object)
        Dim t As Type = v.GetType
        If isSimple(t) Then
            el.InnerText = If(t.IsEnum, Convert.ToInt64(v).ToString, Convert.ToString(v, inv))
        ElseIf t.IsArray Then
            For Each item In CType(v, Array)
                Dim c As XmlElement = xml.CreateElement("Item")
                el.AppendChild(c)
                If item Is Nothing Then c.SetAttribute("null", "1") Else writeValue(xml, c, item)
            Next
        ElseIf Not GetType(Image).IsAssignableFrom(t) Then
            el.SetAttribute("type", t.AssemblyQualifiedName)
            For Each fi In t.GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                Dim fv As Object = fi.GetValue(v)
                If fv Is Nothing OrElse GetType(Image).IsAssignableFrom(fi.FieldType) Then Continue For
                Dim c As XmlElement = xml.CreateElement(fi.Name)
                el.AppendChild(c)
                writeValue(xml, c, fv)
            Next
        End If
    End Sub
    ''' <summary>
    ''' The reverse of writeValue for a value declared as t. A missing node gives an empty array
    ''' for an array type and Nothing otherwise.
    ''' </summary>
    Private Function readValue(el As XmlNode, t As Type) As Object
        If el Is Nothing Then Return If(t.IsArray, Array.CreateInstance(t.GetElementType, 0), Nothing)
        If t.IsEnum Then Return [Enum].ToObject(t, CLng(el.InnerText))
        If isSimple(t) Then Return Convert.ChangeType(el.InnerText, t, inv)
        If t.IsArray Then
            Dim items As XmlNodeList = el.SelectNodes("Item")
            Dim a As Array = Array.CreateInstance(t.GetElementType, items.Count)
            For i = 0 To items.Count - 1
                If items(i).Attributes("null") Is Nothing Then a.SetValue(readValue(items(i), t.GetElementType), i)
            Next
            Return a
        End If
        Dim typeName As XmlAttribute = el.Attributes("type")
        If typeName IsNot Nothing Then t = Type.GetType(typeName.Value)
        If typeName Is Nothing AndAlso t Is GetType(Object) Then Return el.InnerText
        ' A structure is filled through a ValueType reference, so the fields are set on the one
        ' boxed copy that is returned.
        Dim o As ValueType = Nothing
        Dim c As Object = Nothing
        If t.IsValueType Then
            o = CType(Activator.CreateInstance(t), ValueType)
        ElseIf t.GetConstructor(Type.EmptyTypes) IsNot Nothing Then
            c = Activator.CreateInstance(t)
        Else
            c = Runtime.Serialization.FormatterServices.GetUninitializedObject(t)
        End If
        For Each fi In t.GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
            Dim f As XmlNode = el.SelectSingleNode(fi.Name)
            If f Is Nothing Then Continue For
            If o IsNot Nothing Then fi.SetValue(o, readValue(f, fi.FieldType)) Else fi.SetValue(c, readValue(f, fi.FieldType))
        Next
        If o IsNot Nothing Then Return o
        Return c
    End Function
#End Region

#Region "Defaults"
    ''' <summary>
    ''' Writes the direct order defaults (NORREVO, colors, standard GTW fabrication and the cutout
    ''' measures) under a DirectDefault root.
    ''' </summary>
    Public Sub saveDirectDefaults(ByVal File As String)
        Dim xml As New XmlDocument
        xml.LoadXml("<DirectDefault/>")
        Dim root As XmlNode = xml.SelectSingleNode("//DirectDefault")
        addElement(xml, root, "Configuration", "Direct")
        addElement(xml, root, "Creator", MyUser(1))
        addElement(xml, root, "CreatedDate", Today.ToString("M/d/yy"))
        For Each n In defaultNames
            Dim v As Object = GetType(mPacific).GetField(n).GetValue(Nothing)
            If v Is Nothing Then Continue For
            Dim el As XmlElement = xml.CreateElement(n)
            root.AppendChild(el)
            writeValue(xml, el, v)
        Next
        xml.Save(File)
    End Sub
    ''' <summary>
    ''' Reads a file written by saveDirectDefaults; values missing from it are kept.
    ''' </summary>
    Public Sub loadDirectDefaults(ByVal File As String)
        Dim xml As New XmlDocument
        xml.XmlResolver = Nothing
        xml.Load(File)
        Dim x As XmlNode = xml
        Dim root As XmlNode = xml.SelectSingleNode("//DirectDefault")
        If root Is Nothing OrElse readNode(x, "Configuration") <> "Direct" Then
            MsgBox("Configuration: " & readNode(x, "Configuration") & vbCrLf & "Invalid Configuration Type for this Series", MsgBoxStyle.Information, "Configuration Load")
            Exit Sub
        End If
        For Each n In defaultNames
            Dim fi As Reflection.FieldInfo = GetType(mPacific).GetField(n)
            Dim el As XmlNode = root.SelectSingleNode(n)
            If el IsNot Nothing Then fi.SetValue(Nothing, readValue(el, fi.FieldType))
        Next
    End Sub
    ''' <summary>
    ''' Stores the current defaults for one customer through a temporary XML file, as the Pacific
    ''' defaults are stored.
    ''' </summary>
    Public Sub saveCustomerDirectDefaults(ByVal custnumb As String)
        Dim mySaveFile As String = tmpPath & custnumb & ".xml"
        saveDirectDefaults(mySaveFile)
        dbUpdateCustomerDefault(custnumb, "direct", mySaveFile)
        Kill(mySaveFile)
    End Sub
    ''' <summary>
    ''' Reads the customer's stored defaults, if any, and turns btn green; without a record the
    ''' current values stay and btn is cleared.
    ''' </summary>
    Public Sub loadCustomerDirectDefaults(ByVal custNumb As String, ByVal btn As Button, Optional ByVal supressMsg As Boolean = False)
        Dim mySaveFile As String = tmpPath & custNumb & ".xml"
        Try
            dbReadCustomerDefault(custNumb, "direct", mySaveFile, False)
            loadDirectDefaults(mySaveFile)
            btn.BackColor = Color.YellowGreen
        Catch ex As Exception
            If supressMsg = False Then MsgBox("Defaults not set yet!")
            btn.BackColor = SystemColors.Control
        End Try
        Try
            Kill(mySaveFile)
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Module
