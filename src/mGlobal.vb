''' <summary>
''' State shared by every screen (the signed-in user, the open configuration and its BOM), the
''' unit BOM type, and the small helpers the forms and modules share: text, numbers and dates,
''' per-user registry values, the temporary folder, reports, CSV export, links and mail.
''' </summary>
Public Module mGlobal

#Region "Session and configuration"
    ''' <summary>
    ''' The view_users row of the signed-in user, indexed by UserData.
    ''' </summary>
    Public MyUser() As String = {}
    ''' <summary>
    ''' The configuration being edited, as dbConfig returns it, indexed by ConfigData.
    ''' </summary>
    Public MyOrder() As String = {}
    Public SerialNum As Long
    ''' <summary>
    ''' Set by setSessionId at login; dbSession compares it with tbl_users.sessionid.
    ''' </summary>
    Public SessionID As Integer
    ''' <summary>
    ''' The tbl_customers row of the configuration's customer (CustData order); frmCustomer leaves
    ''' its pick here. tempCustomer takes the pick instead when frmCustomer.temp is set.
    ''' </summary>
    Public customer() As String
    Public tempCustomer() As String
    ''' <summary>
    ''' The two-digit location of the configuration's customer, e.g. "03".
    ''' </summary>
    Public branch As String = ""
    Public unitBOM As qeBOM
    Public Loading As Boolean
    Public modifiedDescription As String = ""
    Public additionalNotes As String = ""
    Public readyToSavePOD As Boolean
    Public dupeFlag As Boolean
    Public lastFolder As String = ""
    Public helpSearchParams As String = ""
    Public weeklyUpdate As Boolean
    Public proposedPrice As String = ""
    Public proposedValid As String = ""
    Public proposedIncludes As String = ""

    Public Const dateFormat As String = "M/d/yy"
    ''' <summary>
    ''' File name of the quote PDF attached to a configuration.
    ''' </summary>
    Public Const QEC_Quote As String = "QEC_Quote.pdf"

    ''' <summary>
    ''' Positions in customer() that frmSearch reads.
    ''' </summary>
    Public Enum cCust
        code = CustData.number
        customer = CustData.customer
    End Enum
    ''' <summary>
    ''' Positions in MyUser() that frmSearch reads.
    ''' </summary>
    Public Enum mUser
        name = UserData.FullName
        role = UserData.Role
        location = UserData.Location
        email = UserData.Email
        account = UserData.Account
    End Enum

    ''' <summary>
    ''' Users with an in-house role (admin, CSR, production) rather than a customer role.
    ''' </summary>
    Public ReadOnly Property inhouse As Boolean
        Get
            If MyUser Is Nothing OrElse MyUser.Length <= UserData.Role Then Return False
            Return RoleIsInhouse()
        End Get
    End Property
    ''' <summary>
    ''' An ordered configuration stays open to an admin or CSR while NetSuite holds no sales order
    ''' for it (ordered by hand) and production has not started on it. Once the sales order exists,
    ''' the callers offer Revise Date / Cancel instead.
    ''' </summary>
    Public Function allowChangeAfterOrder() As Boolean
        If MyOrder Is Nothing OrElse MyOrder.Length <= ConfigData.built Then Return False
        If dbl(MyOrder(ConfigData.Status)) <> ConfigStatus.Ordered Then Return False
        If Trim(MyOrder(ConfigData.soInternalId)) <> "" Then Return False
        Return (RoleIsAdmin() OrElse RoleIsCSR()) AndAlso Trim(MyOrder(ConfigData.built)) = ""
    End Function

    ''' <summary>
    ''' Base address of the help documents; appSettings "docUrl", else the program folder.
    ''' </summary>
    Public ReadOnly Property url As String
        Get
            Dim u As String = System.Configuration.ConfigurationManager.AppSettings("docUrl")
            If String.IsNullOrEmpty(u) Then u = Application.StartupPath & IO.Path.DirectorySeparatorChar
            Return u
        End Get
    End Property

    ''' <summary>
    ''' A per-user temporary folder, created when missing; ends with a separator.
    ''' </summary>
    Public ReadOnly Property tmpPath As String
        Get
            Dim p As String = IO.Path.Combine(IO.Path.GetTempPath(), "QE_Creator", Environment.UserName)
            If Not IO.Directory.Exists(p) Then IO.Directory.CreateDirectory(p)
            Return p & IO.Path.DirectorySeparatorChar
        End Get
    End Property
#End Region

#Region "Registry"
    Private Const regKey As String = "Software\QE_Creator"

    Public Function readReg(ByVal name As String, ByVal defaultValue As String) As String
        Try
            Using k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(regKey)
                If k Is Nothing Then Return defaultValue
                Dim v As Object = k.GetValue(name)
                If v Is Nothing Then Return defaultValue
                Return v.ToString
            End Using
        Catch ex As Exception
            Return defaultValue
        End Try
    End Function

    Public Sub writeReg(ByVal name As String, ByVal value As String)
        Try
            Using k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(regKey)
                k.SetValue(name, If(value, ""))
            End Using
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Text, numbers and dates"
    Public Function _Left(ByVal txt As Object, ByVal length As Integer) As String
        If txt Is Nothing OrElse IsDBNull(txt) Then Return ""
        Return Strings.Left(CStr(txt), length)
    End Function
    Public Function _Right(ByVal txt As Object, ByVal length As Integer) As String
        If txt Is Nothing OrElse IsDBNull(txt) Then Return ""
        Return Strings.Right(CStr(txt), length)
    End Function
    ''' <summary>
    ''' Left-pads with zeros, e.g. pad(7, 3) gives "007".
    ''' </summary>
    Public Function pad(ByVal value As Object, ByVal length As Integer) As String
        If value Is Nothing OrElse IsDBNull(value) Then value = ""
        Return CStr(value).Trim.PadLeft(length, "0"c)
    End Function
    Public Function pad2(ByVal value As Object) As String
        Return pad(value, 2)
    End Function
    ''' <summary>
    ''' A number from text; blank or non-numeric text gives 0.
    ''' </summary>
    Public Function dbl(ByVal value As Object) As Double
        If value Is Nothing OrElse IsDBNull(value) Then Return 0
        If TypeOf value Is Boolean Then Return IIf(value, 1, 0)
        Dim s As String = CStr(value).Trim.Replace("$", "").Replace(",", "")
        If IsNumeric(s) Then Return CDbl(s)
        Return 0
    End Function
    ''' <summary>
    ''' Compares two list cells as dates (isDate) or as numbers, for the lists' column sorts. A cell that can't be read
    ''' sorts before one that can; two that can't compare as text.
    ''' </summary>
    Public Function CompareCellValues(a As String, b As String, isDate As Boolean) As Integer
        Dim d1, d2 As Date
        Dim v1, v2 As Double
        Dim okA As Boolean = If(isDate, Date.TryParse(a, d1), Double.TryParse(a, v1))
        Dim okB As Boolean = If(isDate, Date.TryParse(b, d2), Double.TryParse(b, v2))
        If okA AndAlso okB Then Return If(isDate, d1.CompareTo(d2), v1.CompareTo(v2))
        If okA <> okB Then Return If(okA, 1, -1)
        Return a.CompareTo(b)
    End Function
    ''' <summary>
    ''' Rounds to the nearest sixteenth of an inch.
    ''' </summary>
    Public Function Round16(ByVal value As Double) As Single
        Return CSng(Math.Round(value * 16, MidpointRounding.AwayFromZero) / 16)
    End Function
    ''' <summary>
    ''' Rounds up to the next even inch, e.g. 36.25 gives 38 and 36 stays 36.
    ''' </summary>
    Public Function RoundUpEven(ByVal value As Double) As Single
        Dim whole As Double = Math.Ceiling(Math.Round(value, 4))
        If whole Mod 2 <> 0 Then whole += 1
        Return CSng(whole)
    End Function
    ''' <summary>
    ''' A stored date as text in the given format; blank or unreadable values give "".
    ''' </summary>
    Public Function CDate_(ByVal value As Object, ByVal format As String) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        If TypeOf value Is Date Then Return CDate(value).ToString(format)
        Dim s As String = CStr(value).Trim
        If s = "" OrElse Not IsDate(s) Then Return ""
        Return CDate(s).ToString(format)
    End Function
    ''' <summary>
    ''' A stored date as a Date; blank or unreadable values give Date.MinValue.
    ''' </summary>
    Public Function castDate(ByVal value As Object) As Date
        If value Is Nothing OrElse IsDBNull(value) Then Return Date.MinValue
        If TypeOf value Is Date Then Return CDate(value)
        If IsDate(CStr(value)) Then Return CDate(value)
        Return Date.MinValue
    End Function
    ''' <summary>
    ''' Date text as a Date value for a datetime parameter.
    ''' </summary>
    Public Function SqlDate(ByVal value As String) As Date
        Return CDate(value.Trim)
    End Function
    ''' <summary>
    ''' A tbl_BELRATO facility from a branch location: 03, 04, 06 and 08 temper at NC, the rest at PO.
    ''' </summary>
    Public Function temper_at(ByVal br As String) As String
        Select Case _Left(Trim(br), 2)
            Case "03", "04", "06", "08" : Return "NC"
            Case Else : Return "PO"
        End Select
    End Function
    ''' <summary>
    ''' A branch code with its name as the branch lists show it, e.g. "03 - Marietta".
    ''' </summary>
    Public Function branch_toString(ByVal br As String) As String
        Dim code As String = _Left(Trim(br), 2)
        Select Case code
            Case "01" : Return "01 - Sarasota"
            Case "03" : Return "03 - Marietta"
            Case "04" : Return "04 - Murfreesboro"
            Case "06" : Return "06 - Albemarle"
            Case "07" : Return "07 - Port Orange"
        End Select
        Return If(br, "")
    End Function
    Public Function RandomPassword() As String
        Const chars As String = "ABCDEFGHJKLMNPQRSTUVWXYZabcdefghijkmnpqrstuvwxyz23456789"
        Dim bytes(9) As Byte
        Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider
            rng.GetBytes(bytes)
        End Using
        Dim sb As New System.Text.StringBuilder
        For Each b In bytes
            sb.Append(chars(b Mod chars.Length))
        Next
        Return sb.ToString
    End Function
    Public Function invalidFileName(ByVal name As String) As Boolean
        If name Is Nothing OrElse name.Trim = "" Then Return True
        Return name.IndexOfAny(IO.Path.GetInvalidFileNameChars()) >= 0 OrElse name.IndexOfAny({"\"c, "/"c, ":"c, "*"c, "?"c, """"c, "<"c, ">"c, "|"c}) >= 0
    End Function
#End Region

#Region "Files, links, reports and mail"
    ''' <summary>
    ''' Deletes a file if it is there.
    ''' </summary>
    Public Sub _kill(ByVal file As String)
        Try
            If IO.File.Exists(file) Then IO.File.Delete(file)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens a document, folder or web address with the program the system has for it.
    ''' </summary>
    Public Sub openLink(ByVal link As String)
        If link Is Nothing OrElse link.Trim = "" Then Exit Sub
        Try
            If Type.GetType("Mono.Runtime") Is Nothing Then
                Process.Start(link.Trim)
            Else
                ' Mono's shell can't start a document: xdg-open does (the quotes around a path are the
                ' Windows shell's).
                Process.Start(New ProcessStartInfo("xdg-open", """" & link.Trim.Trim(""""c) & """") With {.UseShellExecute = False})
            End If
        Catch ex As Exception
            MsgBox("Unable to open " & link & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Shows data in a new frmReport. Each header is "Text_Width"; a leading "$" (text column) is
    ''' dropped, a missing width gets 100 and empty entries are skipped.
    ''' </summary>
    Public Sub ShowReport(ByVal title As String, ByVal headers As String, ByVal data As String(,))
        Dim cols As New List(Of String)
        For Each h As String In Split(If(headers, ""), ",")
            h = h.Trim
            If h = "" Then Continue For
            If h.StartsWith("$") Then h = h.Substring(1)
            Dim p As Integer = h.LastIndexOf("_")
            If p < 0 OrElse Not IsNumeric(h.Substring(p + 1)) Then h &= "_100"
            cols.Add(h)
        Next
        Dim rpt As New frmReport
        rpt.rptName = title
        rpt.rptHeaders = String.Join(",", cols)
        rpt.rptData = If(data, New String(-1, -1) {})
        rpt.Show()
    End Sub

    ''' <summary>
    ''' Writes rows to a CSV file in tmpPath (or at the given path) and opens it when asked. A
    ''' header that starts with "$" marks a text column: with textMarks its cells are written as
    ''' ="value" so a spreadsheet keeps leading zeros.
    ''' </summary>
    Public Function writeCSV(ByVal name As String, ByVal headers As String, ByVal data As String(,),
                             ByVal open As Boolean, Optional ByVal textMarks As Boolean = True) As String
        Dim file As String = If(name, "Export").Trim
        If Not IO.Path.IsPathRooted(file) Then
            For Each c In IO.Path.GetInvalidFileNameChars()
                file = file.Replace(c, "_"c)
            Next
            file = tmpPath & file
        End If
        If Not file.ToLower.EndsWith(".csv") Then file &= ".csv"

        Dim cols() As String = Split(If(headers, ""), ",")
        Dim isText(UBound(cols)) As Boolean
        For i = 0 To UBound(cols)
            If textMarks AndAlso cols(i).StartsWith("$") Then
                isText(i) = True
                cols(i) = cols(i).Substring(1)
            End If
            cols(i) = csvField(cols(i))
        Next

        Using w As New IO.StreamWriter(file, False, System.Text.Encoding.UTF8)
            w.WriteLine(String.Join(",", cols))
            If data IsNot Nothing Then
                For r = 0 To data.GetUpperBound(0)
                    Dim cells As New List(Of String)
                    For c = 0 To data.GetUpperBound(1)
                        Dim v As String = If(data(r, c), "")
                        If c <= UBound(isText) AndAlso isText(c) AndAlso v <> "" Then
                            cells.Add("""=""""" & v.Replace("""", "") & """""""")
                        Else
                            cells.Add(csvField(v))
                        End If
                    Next
                    w.WriteLine(String.Join(",", cells))
                Next
            End If
        End Using
        If open Then openLink(file)
        Return file
    End Function
    Private Function csvField(ByVal v As String) As String
        If v.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then Return """" & v.Replace("""", """""") & """"
        Return v
    End Function

    ''' <summary>
    ''' Opens an Outlook message to the customer with the quote attached, for the user to send.
    ''' </summary>
    Public Sub emailQuoteOutput(ByVal builder As String, ByVal file As String)
        Dim sendTo As String = ""
        Dim custName As String = ""
        If customer IsNot Nothing AndAlso customer.Length > CustData.email Then
            sendTo = customer(CustData.email)
            custName = customer(CustData.customer)
        End If
        Dim cc As String = ""
        If MyUser IsNot Nothing AndAlso MyUser.Length > UserData.Email Then cc = MyUser(UserData.Email)
        Dim subject As String = $"Quote {SerialNum}" & IIf(builder <> "", $" - {builder}", "")
        Dim body As String = $"{custName}{vbNewLine}{vbNewLine}Attached is quote {SerialNum}" &
            IIf(builder <> "", $" for {builder}", "") & $".{vbNewLine}{vbNewLine}"
        mOutlook.sendEmail(sendTo, cc, file, subject, body, False)
    End Sub

    ''' <summary>
    ''' True when the configuration has its quote PDF among its attachments.
    ''' </summary>
    Public Function quoteAttached(ByVal serial As Long) As Boolean
        Dim items(,) As String = dbAttachItems(serial)
        For i = 0 To items.GetUpperBound(0)
            If InStr(items(i, 1), IO.Path.GetFileNameWithoutExtension(QEC_Quote)) > 0 Then Return True
        Next
        Return False
    End Function
#End Region

#Region "BOM"
    ''' <summary>
    ''' A bill of materials node. The unit BOM holds one child per assembly (set-up, doors, glass
    ''' lites), and each assembly holds its part lines; children are reached by index, e.g.
    ''' unitBOM(0)(2).Part. An assembly may carry the glass lite it was made for.
    ''' </summary>
    Public Class qeBOM
        Public Name As String = ""
        Public Desc As String = ""
        Public Discount As Single = 1
        Public Qty As Single = 1
        Public Uom As String = ""
        Public instruction As String = ""
        Public section As String = ""
        Public InternalId As String = ""
        Public GroupCode As String = ""
        Private mList As Double
        ''' <summary>
        ''' List price of one: a part's price, an assembly's price given to AddBom, or for the unit the
        ''' sum of its assemblies.
        ''' </summary>
        Public Property ListPrice As Double
            Get
                If mList = 0 AndAlso children.Count > 0 Then
                    Dim t As Double
                    For Each c In children
                        t += c.ListPrice
                    Next
                    Return t
                End If
                Return mList
            End Get
            Set(value As Double)
                mList = value
            End Set
        End Property
        Public NetPrice As Double
        Public GlassLite As mShowerUnit.glsLite
        Private children As New List(Of qeBOM)
        Private mSqFt, mWeight As Single
        ''' <summary>
        ''' Square feet and weight of the assembly's glass lite: its panel's, or those the stored BOM kept.
        ''' </summary>
        Public ReadOnly Property LiteSqFt As Single
            Get
                If GlassLite IsNot Nothing AndAlso GlassLite.panel IsNot Nothing Then Return CSng(GlassLite.panel.glassSqFoot)
                Return mSqFt
            End Get
        End Property
        Public ReadOnly Property LiteWeight As Single
            Get
                If GlassLite IsNot Nothing AndAlso GlassLite.panel IsNot Nothing Then Return CSng(GlassLite.panel.glassWeight)
                Return mWeight
            End Get
        End Property

        Public Sub New()
        End Sub
        Public Sub New(ByVal name As String, ByVal desc As String, Optional ByVal discount As Single = 1,
                       Optional ByVal groupCode As String = "", Optional ByVal qty As Single = 1)
            Me.Name = name
            Me.Desc = desc
            Me.Discount = discount
            Me.GroupCode = groupCode
            Me.Qty = qty
        End Sub

        Public Property Part As String
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As qeBOM
            Get
                Return children(index)
            End Get
        End Property
        Public ReadOnly Property BOM(ByVal index As Integer) As qeBOM
            Get
                Return children(index)
            End Get
        End Property
        Public ReadOnly Property qeBomItem(ByVal index As Integer) As qeBOM
            Get
                Return children(index)
            End Get
        End Property
        Public ReadOnly Property ItemCount As Integer
            Get
                Return children.Count
            End Get
        End Property
        Public ReadOnly Property BomItemCount As Integer
            Get
                Return children.Count
            End Get
        End Property

        ''' <summary>
        ''' Adds a part line.
        ''' </summary>
        Public Sub addItem(ByVal part As String, ByVal desc As String, ByVal qty As Single, ByVal uom As String,
                           ByVal listPrice As Double, ByVal netPrice As Double, ByVal internalId As String,
                           ByVal instruction As String, Optional ByVal section As String = "")
            Dim i As New qeBOM(part, desc, Discount, "", qty)
            i.Uom = uom
            i.ListPrice = listPrice
            i.NetPrice = netPrice
            i.InternalId = If(internalId, "")
            i.instruction = If(instruction, "")
            i.section = If(section, "")
            children.Add(i)
        End Sub
        ''' <summary>
        ''' Adds an assembly with its list price and the glass lite it belongs to, if any.
        ''' </summary>
        Public Sub AddBom(ByVal bom As qeBOM, ByVal price As Double, Optional ByVal lite As mShowerUnit.glsLite = Nothing)
            If bom Is Nothing Then Exit Sub
            ' A price of 0 keeps the assembly's own price (used when a BOM is copied).
            If price <> 0 Then bom.ListPrice = price
            If lite IsNot Nothing Then bom.GlassLite = lite
            children.Add(bom)
        End Sub
        ''' <summary>
        ''' Adds an assembly as one component line of this assembly (e.g. a door's glass).
        ''' </summary>
        Public Sub AddBomToBomItem(ByVal bom As qeBOM)
            Dim i As New qeBOM(bom.Name, bom.Desc, Discount, "", bom.Qty)
            i.InternalId = bom.InternalId
            i.ListPrice = bom.ListPrice
            i.NetPrice = Math.Round(bom.ListPrice * bom.Discount, 2)
            i.Uom = "ea"
            children.Add(i)
        End Sub
        Public Sub AddBomItemToBom(ByVal item As qeBOM)
            children.Add(item)
        End Sub

        ''' <summary>
        ''' The list price of all units: the assemblies' prices times Qty.
        ''' </summary>
        Public ReadOnly Property BomListPrice As Double
            Get
                Dim t As Double
                For Each c In children
                    t += c.ListPrice
                Next
                Return Math.Round(t * Qty, 2)
            End Get
        End Property
        Public ReadOnly Property BomNetPrice As Double
            Get
                Return Math.Round(BomListPrice * Discount, 2)
            End Get
        End Property

        Public Function ToXml() As XElement
            Dim x As New XElement("bom",
                New XAttribute("name", Name), New XAttribute("desc", Desc), New XAttribute("discount", Discount),
                New XAttribute("qty", Qty), New XAttribute("uom", Uom), New XAttribute("instruction", instruction),
                New XAttribute("section", section), New XAttribute("internalId", InternalId),
                New XAttribute("group", GroupCode), New XAttribute("list", ListPrice), New XAttribute("net", NetPrice))
            If LiteSqFt <> 0 Then x.Add(New XAttribute("sqft", LiteSqFt), New XAttribute("weight", LiteWeight))
            For Each c In children
                x.Add(c.ToXml)
            Next
            Return x
        End Function
        Public Shared Function FromXml(ByVal x As XElement) As qeBOM
            Dim b As New qeBOM(CStr(x.@name), CStr(x.@desc), dbl(x.@discount), CStr(x.@group), dbl(x.@qty))
            b.Uom = If(x.@uom, "")
            b.instruction = If(x.@instruction, "")
            b.section = If(x.@section, "")
            b.InternalId = If(x.@internalId, "")
            b.ListPrice = dbl(x.@list)
            b.NetPrice = dbl(x.@net)
            b.mSqFt = dbl(x.@sqft)
            b.mWeight = dbl(x.@weight)
            For Each c In x.Elements("bom")
                b.children.Add(FromXml(c))
            Next
            Return b
        End Function
    End Class

    ''' <summary>
    ''' Stores unitBOM with the configuration.
    ''' </summary>
    Public Sub SaveBOM(ByVal serial As Long, ByVal product As String)
        If unitBOM Is Nothing Then Exit Sub
        Dim x As XElement = unitBOM.ToXml
        x.SetAttributeValue("product", product)
        dbUpdateConfigBOM(serial, x.ToString)
    End Sub
    ''' <summary>
    ''' The BOM stored with a configuration; Nothing when none was stored.
    ''' </summary>
    Public Function loadBOM(ByVal serial As String) As qeBOM
        Dim txt As String = dbReadConfigBOM(CLng(dbl(serial)))
        If txt Is Nothing OrElse txt.Trim = "" Then Return Nothing
        Try
            Return qeBOM.FromXml(XElement.Parse(txt))
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Writes the glass lites of unitBOM to tbl_glass with their DXF files. Unless replace is set,
    ''' glass already stored for the configuration is kept.
    ''' </summary>
    Public Sub SaveGlass(ByVal serial As Long, ByVal replace As Boolean)
        If unitBOM Is Nothing Then Exit Sub
        If Not replace AndAlso dbGlsItemCnt(serial) > 0 Then Exit Sub
        dbGlsDelete(serial)
        Dim idx As Integer = 0
        For i = 0 To unitBOM.BomItemCount - 1
            Dim lite As mShowerUnit.glsLite = unitBOM(i).GlassLite
            If lite Is Nothing OrElse lite.panel Is Nothing Then Continue For
            idx += 1
            Dim dxf As String = tmpPath & serial & "-" & pad2(idx) & ".dxf"
            dbGlsInsert(serial, idx, lite, dxf, branch)
        Next
    End Sub

    Public Sub SaveImage(ByVal serial As Long, ByVal img As Image)
        If img Is Nothing Then Exit Sub
        dbUpdateConfigImage(serial, New Bitmap(img))
    End Sub
    Public Function LoadImage(ByVal serial As String) As Bitmap
        Try
            Return dbReadConfigImage(CLng(dbl(serial)))
        Catch ex As Exception
            Return New Bitmap(1, 1)
        End Try
    End Function

    ''' <summary>
    ''' Set-up (hardware kit) assemblies: "?KD-" parts and "HRDWR-".
    ''' </summary>
    Public Function isSetup(ByVal name As String) As Boolean
        If name Is Nothing Then Return False
        Return Mid(name, 2, 3) = "KD-" OrElse name.StartsWith("HRDWR-")
    End Function
    Public Function isDoorAssy1(ByVal name As String) As Boolean
        If name Is Nothing Then Return False
        Return name Like "?D1-*"
    End Function
    Public Function isDoorAssy2(ByVal name As String) As Boolean
        If name Is Nothing Then Return False
        Return name Like "?D2-*"
    End Function
    Public Function isDoorAssy(ByVal name As String) As Boolean
        Return isDoorAssy1(name) OrElse isDoorAssy2(name)
    End Function
    ''' <summary>
    ''' A stock door lite assembly.
    ''' </summary>
    Public Function isPacificDoor(ByVal name As String) As Boolean
        If name Is Nothing Then Return False
        Return name.StartsWith("STKDR-")
    End Function
    ''' <summary>
    ''' The unit's master part, e.g. "GUL-GFR-03-2-1234-PS" or "SHWD-1234".
    ''' </summary>
    Public Function isMaster(ByVal name As String) As Boolean
        If name Is Nothing Then Return False
        If isSetup(name) OrElse isDoorAssy(name) OrElse isPacificDoor(name) OrElse name.StartsWith("TEMP-") Then Return False
        Return name Like "[A-Z][A-Z][A-Z]-*" OrElse name.StartsWith("SHWD-")
    End Function

    ''' <summary>
    ''' Glass weight in pounds per square foot for a thickness such as "3/8".
    ''' </summary>
    Public Function SqFtWeight(ByVal thick As Object) As Single
        Dim t As Single
        If IsNumeric(thick) Then t = CSng(thick) Else t = mShowerUnit.Decm(CStr(thick))
        Return CSng(Math.Round(t * 13.08, 2))
    End Function
    ''' <summary>
    ''' Shipping weight of one of what a BOM describes (a unit, an assembly): the weight of its glass lites. Callers
    ''' keep the quantity beside it.
    ''' </summary>
    Public Function BomWeight(ByVal bom As qeBOM) As Single
        If bom Is Nothing Then Return 0
        Dim w As Single = bom.LiteWeight
        For i = 0 To bom.BomItemCount - 1
            w += bom(i).LiteWeight * bom(i).Qty
        Next
        Return CSng(Math.Round(w, 2))
    End Function
    ''' <summary>
    ''' Square feet of glass for a part: the assembly's own lite, or the lite of the child of that name.
    ''' </summary>
    Public Function itemSqFt(ByVal bom As qeBOM, ByVal part As String) As Single
        If bom Is Nothing Then Return 0
        If bom.Name = part AndAlso bom.LiteSqFt <> 0 Then Return bom.LiteSqFt
        For i = 0 To bom.BomItemCount - 1
            If bom(i).Name = part AndAlso bom(i).LiteSqFt <> 0 Then
                Return bom(i).LiteSqFt * bom(i).Qty
            End If
        Next
        Return 0
    End Function
    Public Function hasCustomGlass(ByVal bom As qeBOM) As Boolean
        If bom Is Nothing Then Return False
        For i = 0 To bom.BomItemCount - 1
            If Left(bom(i).Name, 1) = "T" AndAlso bom(i).GlassLite IsNot Nothing Then Return True
        Next
        Return False
    End Function
    Public Sub checkBomNegatives(ByRef errors As String, ByVal bom As qeBOM)
        If bom Is Nothing Then Exit Sub
        For i = 0 To bom.BomItemCount - 1
            If bom(i).Qty < 0 Then errors &= $"! Negative quantity for {bom(i).Name}" & vbNewLine
            For j = 0 To bom(i).ItemCount - 1
                If bom(i)(j).Qty < 0 Then errors &= $"! Negative quantity for part {bom(i)(j).Part}" & vbNewLine
            Next
        Next
    End Sub
    ''' <summary>
    ''' Pattern (Rain) glass is made up to 84" tall.
    ''' </summary>
    Public Sub checkBomOverSizePatternGlass(ByRef errors As String, ByVal bom As qeBOM)
        For Each p In bomPanels(bom)
            If CStr(p.GlassColor) = "Rain" AndAlso (p.maxHeight > 84 Or p.maxWidth > 84) Then
                errors &= "! Glass height exceeded for Rain glass. Max Height = 84" & vbNewLine
            End If
        Next
    End Sub
    ''' <summary>
    ''' Largest lite the glass is made in, as frmHeavy checks its door: Rain up to 84", every other
    ''' glass up to 126", either side. "" when the lite fits.
    ''' </summary>
    Public Function GlassCapacityFeedback(ByVal width As Double, ByVal height As Double, ByVal color As String, ByVal thick As String) As String
        Dim max As Integer = If(color = "Rain", 84, 126)
        Dim s As String = ""
        If height > max Then s &= "! Glass height exceeded for " & thick & " " & color & " glass. Max Height = " & max & vbNewLine
        If width > max Then s &= "! Glass width exceeded for " & thick & " " & color & " glass. Max Width = " & max & vbNewLine
        Return s
    End Function
    ''' <summary>
    ''' Lites over 75 x 75 do not fit the truck decks.
    ''' </summary>
    Public Function glassOversizedForTruck() As String
        Dim s As String = ""
        For Each p In bomPanels(unitBOM)
            If p.oversizeTruck Then s &= $"! Glass {mShowerUnit.Frac(p.maxWidth)} x {mShowerUnit.Frac(p.maxHeight)} is oversized for the truck" & vbNewLine
        Next
        Return s
    End Function
    ''' <summary>
    ''' NORREVO lites over 78 x 84 can't be coated and are sold as is.
    ''' </summary>
    Public Function SoldAsIs() As String
        Dim s As String = ""
        For Each p In bomPanels(unitBOM)
            If CInt(p.norrevo) <> 0 AndAlso p.oversizeNORREVO Then s &= $"! Glass {mShowerUnit.Frac(p.maxWidth)} x {mShowerUnit.Frac(p.maxHeight)} over 78 x 84 for NORREVO, sold as is" & vbNewLine
        Next
        Return s
    End Function
    Private Function bomPanels(ByVal bom As qeBOM) As List(Of Object)
        Dim l As New List(Of Object)
        If bom Is Nothing Then Return l
        For i = 0 To bom.BomItemCount - 1
            If bom(i).GlassLite IsNot Nothing AndAlso bom(i).GlassLite.panel IsNot Nothing Then l.Add(bom(i).GlassLite.panel)
        Next
        Return l
    End Function

    ''' <summary>
    ''' Fills a direct-order hardware line from a BOM line: the part's own description, the cut
    ''' note after " - " and the instruction as comment, and the colour.
    ''' </summary>
    Public Sub SeparateDescriptionForDirectOrder(ByVal item As qeBOM, ByVal hdw As hdwItem, ByVal color As String)
        Dim d As String = If(item.Desc, "")
        Dim note As String = ""
        Dim p As Integer = d.IndexOf(" - ")
        If p >= 0 Then
            note = d.Substring(p + 3).Trim
            d = d.Substring(0, p).Trim
        End If
        If item.instruction <> "" Then note = (note & " " & item.instruction.TrimStart("-"c, " "c)).Trim
        hdw.desc = d
        hdw.comment = note
        hdw.color = color
        hdw.pccolor = IIf(PowderCoat(color), color, "")
    End Sub

    ''' <summary>
    ''' Puts the net price of unitBOM in the price label's tooltip: the BOM's discount, or the
    ''' multiplier typed by a customer (marked "*"). Without a BOM it shows the list price label.
    ''' </summary>
    Public Sub displayPrice(ByVal lbl As Label, ByVal tip As ToolTip, Optional ByVal multiplier As TextBox = Nothing)
        If unitBOM Is Nothing Then
            tip.SetToolTip(lbl, "List Price : ")
            Exit Sub
        End If
        If multiplier IsNot Nothing AndAlso IsNumeric(multiplier.Text) Then
            tip.SetToolTip(lbl, "Net Price : " & Math.Round(unitBOM.BomListPrice * dbl(multiplier.Text), 2).ToString("#.00") & "*")
        Else
            tip.SetToolTip(lbl, "Net Price : " & unitBOM.BomNetPrice.ToString("#.00"))
        End If
    End Sub

    ''' <summary>
    ''' The unit's make-up for tbl_config.prodDetail, e.g. "1 Setup + 1 Door + 3 Lites".
    ''' </summary>
    Public Function prodDetail() As String
        If unitBOM Is Nothing Then Return ""
        Dim iSet, iDoor, iLite As Integer
        For n = 0 To unitBOM.BomItemCount - 1
            Dim nm As String = unitBOM(n).Name
            If isSetup(nm) Then
                iSet += 1
            ElseIf isDoorAssy(nm) Then
                iDoor += 1
            ElseIf Left(nm, 1) = "T" OrElse Left(nm, 1) = "S" Then
                iLite += 1
            End If
        Next
        Dim parts As New List(Of String)
        If iSet > 0 Then parts.Add($"{iSet} Setup")
        If iDoor > 0 Then parts.Add($"{iDoor} Door")
        If iLite > 0 Then parts.Add($"{iLite} Lite" & IIf(iLite > 1, "s", ""))
        Return String.Join(" + ", parts)
    End Function
#End Region

#Region "Colours and part numbers"
    ''' <summary>
    ''' Powder coated finishes ("Powder Coat", "PC Matte Black" ...).
    ''' </summary>
    Public Function PowderCoat(ByVal color As String) As Boolean
        If color Is Nothing Then Return False
        Return mPacific.translateHdColor(color.Trim) >= m3dPanel.pHdColor.PC
    End Function
    ''' <summary>
    ''' Two-letter finish code for Pacific-family part numbers; glass-only units get "NA".
    ''' </summary>
    Public Function PAC_ColorAbbreviation(Optional ByVal glassonly As Boolean = False) As String
        If glassonly Then Return "NA"
        Select Case mPacific.translateHdColor(mPacific.optHDColor)
            Case m3dPanel.pHdColor.SLV : Return "PS"
            Case m3dPanel.pHdColor.BN : Return "BS"
            Case m3dPanel.pHdColor.ORB : Return "OR"
            Case m3dPanel.pHdColor.MB, m3dPanel.pHdColor.PCMB : Return "MB"
            Case m3dPanel.pHdColor.PN : Return "PN"
            Case m3dPanel.pHdColor.BB, m3dPanel.pHdColor.PCBB : Return "BB"
            Case m3dPanel.pHdColor.SB, m3dPanel.pHdColor.PCSB : Return "SB"
            Case m3dPanel.pHdColor.PCWH : Return "WH"
            Case m3dPanel.pHdColor.PCOWC : Return "OC"
            Case m3dPanel.pHdColor.PC : Return "PC"
        End Select
        Return "NA"
    End Function
    ''' <summary>
    ''' The product prefix of a unit part number, marked for partial builds: "GUL-" stays "GUL-"
    ''' for a complete unit and becomes "GULH-", "GULG-", "GULD-" or "GULS-" for hardware, glass,
    ''' door or set-up only.
    ''' </summary>
    Public Function prodAbbreviation(ByVal prefix As String) As String
        Dim kd As String = If(mPacific.optGlazedKD, "")
        Dim mark As String = ""
        If kd.StartsWith("Hardware") Then mark = "H"
        If kd.StartsWith("Glass") Then mark = "G"
        If kd.Contains("Door Only") Then mark = "D"
        If kd.StartsWith("Setup") Then mark = "S"
        If mark = "" Then Return prefix
        Return prefix.TrimEnd("-"c) & mark & "-"
    End Function
#End Region

#Region "Panels"
    ''' <summary>
    ''' Panel codes read left to right for the unit description, e.g. "-IP-DR-RP-".
    ''' </summary>
    Public Function panelSequence() As String
        Dim seq As String = "-"
        For p = UBound(mPacific.LeftPanel) To 0 Step -1
            seq &= panelCode(mPacific.LeftPanel(p))
        Next
        seq &= IIf(m3dPanel.hasTransom, "DR+T-", "DR-")
        For p = 0 To UBound(mPacific.RightPanel)
            seq &= panelCode(mPacific.RightPanel(p))
        Next
        Return seq
    End Function
    Private Function panelCode(ByVal d As m3dPanel.PanelDims) As String
        If d Is Nothing Then Return ""
        Dim s As String = ""
        If m3dPanel.isButtressPanel(d.pType) Then s &= "B"
        If m3dPanel.isDoubleNotch(d.pType) Then s &= "2"
        If m3dPanel.isNotchPanel(d.pType) Then s &= "N"
        Return s & IIf(d.pAngle <> 0, "RP-", "IP-")
    End Function
    Private Function sidePanel(ByVal panel As m3dPanel.PanelDims, ByVal offset As Integer) As m3dPanel.PanelDims
        If panel Is Nothing Then Return Nothing
        Dim i As Integer = panel.pIndex + offset
        If i < 0 Or i > 2 Then Return Nothing
        If panel.pLocation = m3dPanel.iLoc.iLeft Then Return mPacific.LeftPanel(i)
        If panel.pLocation = m3dPanel.iLoc.iRight Then Return mPacific.RightPanel(i)
        Return Nothing
    End Function
    Public Function nextPanelIsButtress(ByVal panel As m3dPanel.PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso m3dPanel.isButtressPanel(n.pType)
    End Function
    Public Function nextPanelIsButtressInline(ByVal panel As m3dPanel.PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso m3dPanel.isButtressPanel(n.pType) AndAlso n.pAngle = 0
    End Function
    Public Function prevPanelIsFullHeightInline(ByVal panel As m3dPanel.PanelDims) As Boolean
        Dim p = sidePanel(panel, -1)
        Return p IsNot Nothing AndAlso m3dPanel.isFullheightPanel(p.pType) AndAlso p.pAngle = 0
    End Function

    ''' <summary>
    ''' Checks a panel's towel bar against the panel: it must lie on the glass with room for its
    ''' holes. Returns the problems found, or "".
    ''' </summary>
    Public Function TowelBarValidation(ByVal panel As m3dPanel.PanelDims) As String
        If panel Is Nothing Then Return ""
        Dim tb As mShowerUnit.TbarParam = panel.mTbars
        If tb.mTbarSpan <= 0 Then Return ""
        Dim s As String = ""
        Dim hole As Single = tb.mHoleSize / 2
        Dim w As Single = panel.pWidth
        Dim h As Single = panel.pHeight
        If tb.mFromEdge - hole < 1 Then s &= "! Towel bar hole too close to the glass edge" & vbNewLine
        If tb.mFromEdge + tb.mTbarSpan + hole > w - 1 Then s &= $"! Towel bar {mShowerUnit.Frac(tb.mTbarSpan)} does not fit on the {mShowerUnit.Frac(w)} panel" & vbNewLine
        If tb.mFromBtm - hole < 1 OrElse tb.mFromBtm + hole > h - 1 Then s &= "! Towel bar height is off the panel" & vbNewLine
        Return s
    End Function
#End Region

End Module
