' Collects the order-entry helpers the forms share. They map combo text and two-character location
' codes to ids, copy a customer read from NetSuite into the local database, and sign in to the
' NetSuite web service with a token passport. They also check and adjust dated capacity buckets,
' work out build and transfer locations with due dates, and email load sheets for a customer's
' first order. A NetSuite call needs OpenNS, which builds the shared myService from the app
' settings cached in DataCollection, then LoginNetSuite, which sets preferences and attaches a
' freshly signed passport; GetParent follows that order before its read. Customer data flows from
' a NetSuite Customer through Cust_to_NsCust into NsCust, which ProcessCustomerResponse compares
' with the local customer row before deciding whether ordering may continue.
Imports System.ComponentModel
Imports System.Text
Imports System.Security.Cryptography
Imports System.Net
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Configuration
Imports QE_Creator.com.netsuite.webservices

Module mSalesOrder
    ''' <summary>
    ''' The one service instance used by every NetSuite call. OpenNS replaces it each time it runs,
    ''' and LoginNetSuite then fills in its preferences and passport, so the two must run in that
    ''' order before a request.
    ''' </summary>
    Public myService As NetSuiteService
    ''' <summary>
    ''' Records per page for NetSuite searches, passed to searchPreferences.pageSize in
    ''' LoginNetSuite.
    ''' </summary>
    Public PageSize As Integer = 5

    ''' <summary>
    ''' Prefix of every appSettings key read for the NetSuite connection. With this value the
    ''' account is read from "prodlogin.acct" and the token keys from "prodlogin.tba…".
    ''' </summary>
    Public nsServer As String = "prodlogin"

    ''' <summary>
    ''' Holds the appSettings read on the first OpenNS call. Later calls reuse it instead of reading
    ''' the configuration again.
    ''' </summary>
    Public DataCollection As Collections.Specialized.NameValueCollection

    Public Enum AddonTypes
        thirtParty = 1
        powderRequired = 2
        RMA = 3
    End Enum
    ''' <summary>
    ''' The values are fixed ids, not a sequence, so new members need their own explicit number.
    ''' orderTypeId turns the order-type combo's text into one of them.
    ''' </summary>
    Public Enum OrderTypes
        Framed = 3
        Framed_Panel = 9
        Framed_CP = 12
        Heavy_Glass = 1
        Heavy_Hardware = 2
        Heavy_CP = 11
        na = 13
        AtlanticPanel = 28
        AtlanticSeries = 27
        AtlanticHardware = 32
        Semi_FL = 4
        Bypass = 5
        PacificSeries = 29
        PacificHardware = 31
        PowderCoating = 14
        KD_Parts = 6
        Tempered_Glass = 35
        NORREVO_Only = 8
        StdGulf = 26
        CustGulf = 30
        StdGulfHardware = 33
        CustGulfHardware = 34
        Atl_Hybrid = 37
        Caribbean = 38
        Car_Hybrid = 100
    End Enum
    ''' <summary>
    ''' These ids differ from the two-character codes used elsewhere in this module.
    ''' Location_toLocations and temperLoc_toLocations translate, for example "01" to Sarasota = 4.
    ''' </summary>
    Public Enum Locations
        Sarasota = 4
        Marietta = 3
        Murfreesburo = 2
        Jacksonville = 1
        Albemarle = 15
        PortOrange = 13
        NorthCaroline = 20
        NC_Tempering = 33
        PO_Tempering = 27
    End Enum
    ''' <summary>
    ''' Matches the combo's whole text exactly. Both an empty selection and "N/A" give na.
    ''' </summary>
    Public Function orderTypeId(cmb As ComboBox) As OrderTypes
        Select Case cmb.Text
            Case Is = "Bypass" : Return OrderTypes.Bypass
            Case Is = "Framed" : Return OrderTypes.Framed
            Case Is = "Framed Panel" : Return OrderTypes.Framed_Panel
            Case Is = "Framed-CP" : Return OrderTypes.Framed_CP
            Case Is = "Heavy Glass" : Return OrderTypes.Heavy_Glass
            Case Is = "Heavy Hardware" : Return OrderTypes.Heavy_Hardware
            Case Is = "Heavy-CP" : Return OrderTypes.Heavy_CP
            Case Is = "" : Return OrderTypes.na
            Case Is = "N/A" : Return OrderTypes.na
            Case Is = "Atlantic Panel" : Return OrderTypes.AtlanticPanel
            Case Is = "Atlantic Series" : Return OrderTypes.AtlanticSeries
            Case Is = "Atlantic Hardware only" : Return OrderTypes.AtlanticHardware
            Case Is = "Atlantic Hybrid" : Return OrderTypes.Atl_Hybrid
            Case Is = "Caribbean Series" : Return OrderTypes.Caribbean
            Case Is = "Caribbean Hybrid" : Return OrderTypes.Car_Hybrid
            Case Is = "Semi F/L" : Return OrderTypes.Semi_FL
            Case Is = "Pacific Series" : Return OrderTypes.PacificSeries
            Case Is = "Pacific Hardware only" : Return OrderTypes.PacificHardware
            Case Is = "Powder Coating" : Return OrderTypes.PowderCoating
            Case Is = "KD/Parts" : Return OrderTypes.KD_Parts
            Case Is = "Tempered Glass only" : Return OrderTypes.Tempered_Glass
            Case Is = "NORREVO Only" : Return OrderTypes.NORREVO_Only
            Case Is = "Standard Gulf Series" : Return OrderTypes.StdGulf
            Case Is = "Specialty Gulf Series" : Return OrderTypes.CustGulf
            Case Is = "Standard Gulf Hardware" : Return OrderTypes.StdGulfHardware
            Case Is = "Specialty Gulf Hardware" : Return OrderTypes.CustGulfHardware
            Case Else
        End Select
    End Function
    ''' <summary>
    ''' thisCust is a customer row. A missing row counts as location "01".
    ''' </summary>
    Public Function Customer_Location(thisCust As String()) As String
        If thisCust Is Nothing Then Return "01"
        ' The first two characters of thisCust(1) are used as the location only when they are 01,
        ' 03, 04, 06 or 07. Any other prefix, such as "05", makes the location come from
        ' thisCust(3) instead.
        If _Left(thisCust(1), 2) <> "01" And _Left(thisCust(1), 2) <> "03" And _Left(thisCust(1), 2) <> "04" And _Left(thisCust(1), 2) <> "06" And _Left(thisCust(1), 2) <> "07" Then
            Return thisCust(3)
        Else
            Return _Left(thisCust(1), 2)
        End If
    End Function
    ''' <summary>
    ''' The build plant entry of the order forms' location list for a customer's location: 03, 04,
    ''' 06 and 08 are built at Albemarle, 07 at Port Orange, the rest at Sarasota.
    ''' </summary>
    Public Function buildLocation(series As String, custLoc As String) As String
        Select Case custLoc
            Case "03", "04", "06", "08" : Return "06 - Albemarle"
            Case "07" : Return "07 - Port Orange"
            Case Else : Return "01 - Sarasota"
        End Select
    End Function
    ''' <summary>
    ''' The two-character plant code of a build location ("01 - Sarasota") or a tracking number
    ''' ("03-1234-2"), as tbl_trans_log keeps it.
    ''' </summary>
    Public Function buildAt(loc As String) As String
        Return _Left(loc, 2)
    End Function
    Public Function shipAt(tracking As String) As String
        Return _Left(tracking, 2)
    End Function
    ''' <summary>
    ''' "05" maps to Jacksonville, "11" and "16" to the two tempering entries, and any unknown code
    ''' falls back to Sarasota.
    ''' </summary>
    Public Function Location_toLocations(l As String) As Locations
        Select Case l
            Case Is = "01" : Return Locations.Sarasota
            Case Is = "03" : Return Locations.Marietta
            Case Is = "04" : Return Locations.Murfreesburo
            Case Is = "05" : Return Locations.Jacksonville
            Case Is = "06" : Return Locations.Albemarle
            Case Is = "07" : Return Locations.PortOrange
            Case Is = "08" : Return Locations.NorthCaroline
            Case Is = "11" : Return Locations.PO_Tempering
            Case Is = "16" : Return Locations.NC_Tempering
            Case Else : Return Locations.Sarasota
        End Select
    End Function
    ''' <summary>
    ''' Gives the tempering location that serves a customer location: 03, 04, 06 and 08 go to
    ''' NC_Tempering, and every other code, known or not, goes to PO_Tempering. Bucket routines
    ''' group the same codes the same way, as "16" and "11".
    ''' </summary>
    Public Function temperLoc_toLocations(l As String) As Locations
        Select Case l
            Case Is = "01" : Return Locations.PO_Tempering
            Case Is = "03" : Return Locations.NC_Tempering
            Case Is = "04" : Return Locations.NC_Tempering
            Case Is = "05" : Return Locations.PO_Tempering
            Case Is = "06" : Return Locations.NC_Tempering
            Case Is = "07" : Return Locations.PO_Tempering
            Case Is = "08" : Return Locations.NC_Tempering
            Case Else : Return Locations.PO_Tempering
        End Select
    End Function
    ''' <summary>
    ''' Decides whether a build code and a ship code form an allowed pair. Build codes other than
    ''' 01, 06 and 07 are always rejected. For the three known builds, any ship code not listed is
    ''' accepted: build "06" with ship "03" gives True, and build "01" with ship "06" gives False.
    ''' </summary>
    Public Function Valid_Bld_Shp(bld As String, shp As String) As Boolean
        Select Case bld
            Case Is = "01"
                If shp = "03" Then Return False
                If shp = "04" Then Return False
                If shp = "06" Then Return False
                If shp = "07" Then Return False
            Case Is = "06"
                If shp = "01" Then Return False
                If shp = "07" Then Return False
            Case Is = "07"
                If shp = "01" Then Return False
                If shp = "03" Then Return False
                If shp = "04" Then Return False
                If shp = "06" Then Return False
            Case Else
                Return False
        End Select
        Return True
    End Function
    Public Function addonTypeId(cmb As ComboBox) As AddonTypes
        Select Case cmb.Text
            Case Is = "3rd Party Hardware Required" : Return AddonTypes.thirtParty
            Case Is = "Powder Coating Required" : Return AddonTypes.powderRequired
            Case Is = "RMA" : Return AddonTypes.RMA
            Case Else
        End Select
    End Function
    ''' <summary>
    ''' Column positions in the results array that processProjectResults reads.
    ''' </summary>
    Public Enum result
        Serial = 0
        Qty = 1
        Complete = 2
    End Enum
    ''' <summary>
    ''' Each row of results holds a serial, a made quantity and a completion flag. Rows are
    ''' processed until the first blank serial, so data after a gap is ignored.
    ''' </summary>
    Public Sub processProjectResults(results As String(,), ProjectName As String, thisCust As String)
        ' UBound of a two-dimensional array without a rank argument gives the last row index.
        For x As Integer = 0 To UBound(results)
            Dim sr = results(x, 0) ' Serial
            If sr IsNot Nothing AndAlso sr <> "" Then
                Dim q = results(x, 1) ' Quantity was made
                dbProjectAddMadeQty(sr, q)
                Dim wo As String() = dbProject(sr)
                ' Indices 24, 21 and 22 of the project record are dates that are filled only while
                ' blank, so running this again never moves them.
                If wo(24) = "" Then dbSetProjectStart(sr)
                If wo(21) = "" Then dbSetProjectAwarded(sr)
                If wo(22) = "" Then dbSetExpectedStart(sr)
                ' The completion column is a string turned into a Boolean by implicit conversion,
                ' so it must hold "True", "False" or a number.
                If results(x, 2) Then
                    dbMarkProjectComplete(sr)
                Else
                    'update status to incomplete, if not already
                    If wo(18) <> 2 Then dbUpdateProStatus(sr, 2)
                End If
            Else
                Exit For
            End If
        Next
        ' get any other serials
        If ProjectName <> "" Then
            ' After the listed rows, every record of the same project name and customer whose
            ' status column (18) is below 3 has its dates back-filled and is marked complete.
            ' Column 5 supplies its serial.
            Dim snext = dbSelectProjects(ProjectName, thisCust)
            For s = 0 To UBound(snext)
                If snext(s, 18) < 3 Then
                    Dim wo = snext(s, 5)
                    Dim wos As String() = dbProject(wo)
                    If wos(24) = "" Then dbSetProjectStart(wo)
                    If wos(21) = "" Then dbSetProjectAwarded(wo)
                    If wos(22) = "" Then dbSetExpectedStart(wo)
                    dbMarkProjectComplete(wo)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Flat, string-based copy of the customer fields this module uses. Most text fields start as
    ''' "" so comparisons never meet Nothing. The fields of shipTo stay Nothing when the customer
    ''' has no default shipping address.
    ''' </summary>
    Public Class NsCust
        Public nsid As String = ""
        Public custName As String = ""
        Public inactive As Boolean = False
        Public parent As String = ""
        Public hold As String = ""
        Public balance As String = ""
        Public CRlimit As String = ""
        Public discount As String = ""
        Public mAtl As String = ""
        Public mGul As String = ""
        Public mPac As String = ""
        Public shipDays As String = ""
        Public route As String = ""
        Public rtNum As String = ""
        Public terms As String = ""
        Public surcharge As String = ""
        Public shipTo As nsAdr
        Public Structure nsAdr
            Public nsID As String
            Public addr1 As String
            Public addr2 As String
            Public city As String
            Public st As String
            Public zip As String
        End Structure
    End Class
    ''' <summary>
    ''' Reads the parent customer with a newly opened and signed-in service. It returns Nothing when
    ''' NetSuite reports failure.
    ''' </summary>
    Private Function GetParent(nskey As String) As NsCust
        Dim myRef = refRecord(nskey, RecordType.customer)
        Dim [get] As ReadResponse = Nothing
        OpenNS()
        LoginNetSuite()
        [get] = myService.get(myRef)
        If [get].status.isSuccess Then
            Dim cust As Customer = DirectCast([get].record, Customer)
            Return Cust_to_NsCust(cust)
        End If
        Return Nothing
    End Function
    Private Function Cust_to_NsCust(customer As Customer) As NsCust
        Dim c As New NsCust
        c.nsid = customer.internalId
        c.custName = customer.entityId
        c.inactive = customer.isInactive
        ' The override enum's name gives values such as "_on", "_off" and "_auto", which
        ' ProcessCustomerResponse compares against.
        c.hold = customer.creditHoldOverride.ToString
        c.balance = customer.balance
        c.CRlimit = customer.creditLimit
        If customer.terms IsNot Nothing Then c.terms = customer.terms.name
        If customer.parent IsNot Nothing Then c.parent = customer.parent.internalId
        ' The price level name becomes a decimal multiplier through formatDiscount. It is also the
        ' fallback for any series multiplier left blank below.
        If customer.priceLevel IsNot Nothing Then c.discount = formatDiscount(customer.priceLevel.name)
        If customer.shippingItem IsNot Nothing Then c.route = customer.shippingItem.name
        Dim deliveryDays As String = rtnCustomerCustomField(customer, "custentitycustom_deliverydays_kg")
        c.shipDays = formatDelDays(deliveryDays)
        c.rtNum = ""
        ' A Double stored in a string field, for example "7" or "0".
        c.surcharge = readSurchargeOptions(customer)
        If customer.groupPricingList IsNot Nothing Then
            ' Only group prices named exactly "Atlantic Series", "Gulf Series" or "Pacific Series"
            ' are kept. Each becomes that series' multiplier.
            For g As Integer = 0 To customer.groupPricingList.groupPricing.Length - 1
                If customer.groupPricingList.groupPricing(g).group.name = "Atlantic Series" Then
                    c.mAtl = formatDiscount(customer.groupPricingList.groupPricing(g).level.name)
                ElseIf customer.groupPricingList.groupPricing(g).group.name = "Gulf Series" Then
                    c.mGul = formatDiscount(customer.groupPricingList.groupPricing(g).level.name)
                ElseIf customer.groupPricingList.groupPricing(g).group.name = "Pacific Series" Then
                    c.mPac = formatDiscount(customer.groupPricingList.groupPricing(g).level.name)
                End If
            Next
        End If
        If customer.addressbookList IsNot Nothing Then
            For i As Integer = 0 To customer.addressbookList.addressbook.Length - 1
                ' Every address marked default shipping overwrites shipTo, so if several are
                ' marked the last one wins. Missing address parts become "".
                If customer.addressbookList.addressbook(i).defaultShipping Then
                    c.shipTo.nsID = If(customer.addressbookList.addressbook(i).internalId, "")
                    c.shipTo.addr1 = If(customer.addressbookList.addressbook(i).addressbookAddress.addr1, "")
                    c.shipTo.addr2 = If(customer.addressbookList.addressbook(i).addressbookAddress.addr2, "")
                    c.shipTo.city = If(customer.addressbookList.addressbook(i).addressbookAddress.city, "")
                    c.shipTo.st = If(customer.addressbookList.addressbook(i).addressbookAddress.state, "")
                    c.shipTo.zip = If(customer.addressbookList.addressbook(i).addressbookAddress.zip, "")
                End If
            Next
        End If
        Return c
    End Function
    ''' <summary>
    ''' Returns the value of the first checked box in the order n, h, r, c, t. With h and c both
    ''' checked the result is 7, and a checked n gives 0 whatever else is set.
    ''' </summary>
    Private Function readSurchargeOptions(customer As Customer) As Double
        Dim n As Boolean = rtnCustomCheckbox(customer, "custentity2")
        Dim h As Boolean = rtnCustomCheckbox(customer, "custentity6")
        Dim r As Boolean = rtnCustomCheckbox(customer, "custentity10")
        Dim c As Boolean = rtnCustomCheckbox(customer, "custentity4")
        Dim t As Boolean = rtnCustomCheckbox(customer, "custentity7")
        If n Then Return 0
        If h Then Return 7
        If r Then Return 8
        If c Then Return 12
        If t Then Return 16
        Return 0
    End Function
    ''' <summary>
    ''' Builds a text summary of the NetSuite customer, brings the local customer row, default
    ''' address and multipliers up to date, and then checks whether the customer may order. The
    ''' return value is the summary, or "Error" plus the reason after a dialog has been shown.
    ''' </summary>
    Public Function ProcessCustomerResponse(customer As Customer, thisCust As String()) As String
        Dim resp As String = ""
        Dim c As NsCust = Cust_to_NsCust(customer)

        ' The summary is built before parent inheritance is applied, so "On Hold" shows the
        ' customer's own setting.
        resp = "InternalId= " & c.nsid & vbCrLf
        resp = resp & "EntityId= " & c.custName & vbCrLf
        resp = resp & "Inactive= " & CStr(c.inactive) & vbCrLf
        resp = resp & "On Hold= " & c.hold & vbCrLf
        resp = resp & "Discount= " & c.discount & vbCrLf
        resp = resp & "Balance= " & c.balance & vbCrLf
        resp = resp & "Cr Limit= " & c.CRlimit & vbCrLf
        resp = resp & "Delivery Days= " & c.shipDays & vbCrLf
        resp = resp & "Route= " & c.route & vbCrLf
        resp = resp & "Rt Numb= " & c.rtNum & vbCrLf
        resp = resp & "Terms= " & c.terms & vbCrLf
        resp = resp & "Surcharge= " & c.surcharge & vbCrLf
        ' updating customer in data base
        If thisCust(4) <> c.shipDays OrElse thisCust(15) <> c.route OrElse thisCust(17) <> c.rtNum OrElse thisCust(18) <> c.terms OrElse thisCust(20) <> c.surcharge Then
            ' Runs when any of delivery days, route, route number, terms or surcharge differs from
            ' the local row's indices 4, 15, 17, 18 or 20.
            dbUpdateCustomer(c)
        End If
        ' Update default address
        Dim ad = dbCustDefaultAddress(c.nsid)
        ' The check is skipped when there is no default shipping address. Otherwise the stored
        ' address line (index 3) is compared with the upper-cased NetSuite line, and the stored id
        ' (index 1) with the NetSuite id.
        If c.shipTo.addr1 IsNot Nothing AndAlso (ad(3) <> c.shipTo.addr1.ToUpper Or ad(1) <> c.shipTo.nsID) Then
            dbUpdateCustomerDefaultAddress(c.nsid, c.shipTo)
        End If
        ' replace blank multipliers with price level
        If c.mAtl = "" Then c.mAtl = c.discount
        If c.mGul = "" Then c.mGul = c.discount
        If c.mPac = "" Then c.mPac = c.discount
        ' Compared as numbers through dbl, so "0.5" and ".50" count as equal. The blank
        ' multipliers were filled from the price level just before this.
        If dbl(thisCust(8)) <> dbl(c.mAtl) OrElse dbl(thisCust(9)) <> dbl(c.mGul) OrElse dbl(thisCust(10)) <> dbl(c.mPac) Then
            dbUpdateCustomerMultipliers(c)
        End If
        ' Inherit from Parent
        'Credit Hold :- check inherit from parent, (if on, set customer to _on)
        'Balance exceeds credit limit :- check inherit from parent

        'Inactive :- Error Message
        'If inherit from parent, is credit hold "remove"
        'If credit hold remains "on", follow orig actions on credit hold
        If Not c.inactive AndAlso c.hold <> "_on" AndAlso c.parent <> "" Then
            ' The parent is consulted only for an active customer that is not already on hold. A
            ' parent with credit limit 0 on "_auto" clears the child's hold to "_off", and a
            ' parent on "_on" forces the child on hold. When both apply, the "_on" rule runs last
            ' and wins.
            Dim p As NsCust = GetParent(c.parent)
            If p IsNot Nothing Then
                If dbl(p.CRlimit) = 0 And p.hold = "_auto" Then c.hold = "_off"
                If p.hold = "_on" Then c.hold = "_on"
            End If
        End If

        Dim msg As String = ""
        ' Later checks overwrite earlier messages, so a credit hold message replaces the inactive
        ' one.
        If c.inactive Then msg = "Customer is Inactive"
        If c.hold = "_on" Then msg = "Customer is on credit hold"
        If c.hold = "_auto" Then
            ' Applies only on automatic hold. For example, balance 1200 against limit 1000 blocks
            ' the order, and a blank limit counts as 0.
            If dbl(c.balance) > dbl(c.CRlimit) Then
                msg = "Customer balance exceeds credit limit"
            End If
        End If
        'Blank Credit limit :- no messsage treat as 0
        If msg > "" Then
            MsgBox(msg, MsgBoxStyle.Critical)
            Return "Error" & vbCrLf & msg
        End If
        Return resp
    End Function
    ''' <summary>
    ''' Reads a level name of the form "M" plus digits as a fraction: "M45" gives 0.45, "M450" gives
    ''' 0.45 (divided by 1000), "M4500" gives 0.45 (divided by 10000) and "M100" gives 1. A name
    ''' without the leading M gives "0".
    ''' </summary>
    Private Function formatDiscount(val As String) As String
        Dim nd As Single
        Dim rd As Single
        If _Left(val, 1) = "M" Then
            nd = Mid(val, 2)
            rd = nd / 100
            If nd > 100 Then rd = nd / 1000
            If nd > 1000 Then rd = nd / 10000
        End If
        Return rd
    End Function
    ''' <summary>
    ''' Turns the comma-separated day names from NetSuite into letters: "Monday,Thursday" becomes
    ''' "MR". Items that do not match a name exactly are kept as they are. A "CPU" item becomes
    ''' "MTWRF" and ends the loop, so the items after it are not translated.
    ''' </summary>
    Private Function formatDelDays(val As String) As String
        Dim v As String = val.Trim
        If v = "CPU" Then Return "MTWRF"
        Dim vs() As String = Split(v, ",")
        For y = 0 To UBound(vs)
            If vs(y) = "CPU" Then
                vs(y) = "MTWRF"
                Exit For
            End If
            If vs(y) = "Monday" Then vs(y) = "M"
            If vs(y) = "Tuesday" Then vs(y) = "T"
            If vs(y) = "Wednesday" Then vs(y) = "W"
            If vs(y) = "Thursday" Then vs(y) = "R"
            If vs(y) = "Friday" Then vs(y) = "F"
        Next
        v = Join(vs, "")
        Return v
    End Function
    ''' <summary>
    ''' Looks up a custom field by script id and returns its value as text, or "" when absent. The
    ''' last matching entry wins. Multi-select names are joined with commas, the form formatDelDays
    ''' splits.
    ''' </summary>
    Private Function rtnCustomerCustomField(customer As Customer, ByVal field As String) As String
        Dim customFields As CustomFieldRef() = customer.customFieldList
        Dim wrkStr As String = ""
        For Y = 0 To customFields.Length - 1
            If customFields(Y).scriptId = field Then
                If customFields(Y).GetType Is GetType(BooleanCustomFieldRef) Then
                    Dim value As BooleanCustomFieldRef = DirectCast(customFields(Y), BooleanCustomFieldRef)
                    wrkStr = value.value
                ElseIf customFields(Y).GetType Is GetType(StringCustomFieldRef) Then
                    Dim value As StringCustomFieldRef = DirectCast(customFields(Y), StringCustomFieldRef)
                    wrkStr = value.value
                ElseIf customFields(Y).GetType Is GetType(DateCustomFieldRef) Then
                    Dim value As DateCustomFieldRef = DirectCast(customFields(Y), DateCustomFieldRef)
                    wrkStr = value.value.ToShortDateString
                ElseIf customFields(Y).GetType Is GetType(MultiSelectCustomFieldRef) Then
                    Dim value As MultiSelectCustomFieldRef = DirectCast(customFields(Y), MultiSelectCustomFieldRef)
                    Dim values As ListOrRecordRef() = value.value
                    For v = 0 To values.Length - 1
                        If v > 0 Then
                            wrkStr = wrkStr & ","
                        End If
                        wrkStr = wrkStr & values(v).name
                    Next
                ElseIf customFields(Y).GetType Is GetType(SelectCustomFieldRef) Then
                    Dim value As SelectCustomFieldRef = DirectCast(customFields(Y), SelectCustomFieldRef)
                    Dim values As ListOrRecordRef = value.value
                    wrkStr = values.name
                End If
            End If
        Next
        Return wrkStr
    End Function
    ''' <summary>
    ''' Gives False when the field is absent or not a checkbox.
    ''' </summary>
    Private Function rtnCustomCheckbox(customer As Customer, ByVal field As String) As Boolean
        Dim customFields As CustomFieldRef() = customer.customFieldList
        Dim wrkBln As Boolean
        For Y = 0 To customFields.Length - 1
            If customFields(Y).scriptId = field Then
                If customFields(Y).GetType Is GetType(BooleanCustomFieldRef) Then
                    Dim value As BooleanCustomFieldRef = DirectCast(customFields(Y), BooleanCustomFieldRef)
                    wrkBln = value.value
                End If
            End If
        Next
        Return wrkBln
    End Function
    Public Sub OpenNS()
        Try
            ' NetSuite requires TLS 1.2. The callback accepts a server certificate only when the
            ' platform reports no policy errors.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            ServicePointManager.ServerCertificateValidationCallback = Function(_sender As Object, certificate As X509Certificate, chain As X509Chain, policyErrors As SslPolicyErrors) policyErrors = SslPolicyErrors.None
            ' Open configuration file. The settings read first are kept: under Mono, in an application domain
            ' given its own config file (a test runner's), appSettings are empty after the first web service call.
            If DataCollection Is Nothing Then DataCollection = ConfigurationManager.AppSettings
            ' Create service
            myService = New DataCenterAwareNetSuiteService(DataCollection(nsServer & ".acct"))
            ' 120 × 60 × 1000 = 7,200,000 ms, a two-hour request timeout.
            myService.Timeout = 120 * 60 * 1000 ' minutes .... "not recommended, for test purpuses only"
            Dim target As New Uri("https://webservices.netsuite.com")
            ' Create cookie container
            myService.CookieContainer = New CookieContainer()
        Catch ex As Exception
            ' Failures are logged under code 100 and not rethrown. Callers carry on with whatever
            ' myService now holds.
            dbLogError(100, "qec.OpenNS", String.Format("{0}", ex.Message))
        End Try
    End Sub
    ''' <summary>
    ''' Must run after OpenNS because it configures the myService built there. A new passport is
    ''' attached on every call.
    ''' </summary>
    Public Sub LoginNetSuite()
        Try
            ' Set search preferences
            Dim preferences = New Preferences()
            Dim searchPreferences = New SearchPreferences()
            myService.preferences = preferences
            myService.searchPreferences = searchPreferences
            ' Warnings are not turned into errors, and read-only fields in submitted records are
            ' ignored instead of rejected.
            preferences.warningAsErrorSpecified = True
            preferences.warningAsError = False
            preferences.ignoreReadOnlyFieldsSpecified = True
            preferences.ignoreReadOnlyFields = True
            searchPreferences.pageSize = PageSize
            searchPreferences.pageSizeSpecified = True
            ' Searches return body fields only, not sublists.
            searchPreferences.bodyFieldsOnly = True
            '  prepare passport
            PrepareLoginPassport()
        Catch ex As Exception
            ' Failures are logged under code 101 and not rethrown.
            dbLogError(101, "qec.Login", String.Format("{0}", ex.Message))
        End Try
    End Sub
    Private Sub PrepareLoginPassport()
        myService.tokenPassport = CreateTokenPassport()
    End Sub
    Private Function CreateTokenPassport() As TokenPassport
        ' All five values come from appSettings under the nsServer prefix. The same nonce and
        ' timestamp go into both the signature and the passport, because the signature covers
        ' them.
        Dim account As String = DataCollection(nsServer & ".acct")
        Dim consumerKey As String = DataCollection(nsServer & ".tbaConsumerKey")
        Dim consumerSecret As String = DataCollection(nsServer & ".tbaConsumerSecret")
        Dim tokenId As String = DataCollection(nsServer & ".tbaTokenId")
        Dim tokenSecret As String = DataCollection(nsServer & ".tbaTokenSecret")
        '  Compute nonce
        Dim nonce As String = ComputeNonce()
        '  Compute timestamp
        Dim timestamp As Long = ComputeTimestamp()
        '  Compute signature
        Dim [sealed] As TokenPassportSignature = ComputeSignature(account, _
            consumerKey, consumerSecret, tokenId, tokenSecret, nonce, timestamp)
        Dim passport As New TokenPassport()
        passport.account = account
        passport.consumerKey = consumerKey
        passport.token = tokenId
        passport.nonce = nonce
        passport.timestamp = timestamp
        passport.signature = [sealed]
        Return passport
    End Function
    ' you can increase token size to 32 bytes to make is more secure
    Private Function ComputeNonce() As String
        ' 20 bytes should be enough
        Dim tokenBuffer As Byte() = New [Byte](19) {}
        ' A cryptographic generator is used so that nonces cannot be predicted.
        Using rng As New RNGCryptoServiceProvider()
            rng.GetBytes(tokenBuffer)
        End Using
        Dim nonce As String = Math.Abs(BitConverter.ToInt32(tokenBuffer, 0)).ToString()
        Return nonce
    End Function
    ''' <summary>
    ''' Whole seconds since the Unix epoch in UTC, rounded to the nearest second.
    ''' </summary>
    Private Function ComputeTimestamp() As Long
        ' Compute epoch value
        Return CLng(Math.Round((DateTime.UtcNow.Subtract(New DateTime(1970, 1, 1, 0, 0, 0))).TotalSeconds))
    End Function
    Private Function ComputeSignature(compId As String, consumerKey As String, consumerSecret As String, tokenId As String, tokenSecret As String, nonce As String, timestamp As Long) As TokenPassportSignature
        ' The parts are joined with "&" in a fixed order. Account "A", consumer key "K", token
        ' "T", nonce "123" and timestamp 42 give "A&K&T&123&42".
        Dim baseString As String = compId & "&" & consumerKey & "&" & tokenId & "&" & nonce & "&" & timestamp
        ' The HMAC key is both secrets joined with "&", consumer secret first.
        Dim key As String = consumerSecret & "&" & tokenSecret
        Dim signature As String = ""
        ' Declared as Object, so GetBytes and ComputeHash are called late-bound.
        Dim asciiEnc As [Object] = New ASCIIEncoding()
        Dim keyBytes As Byte() = asciiEnc.GetBytes(key)
        Dim baseStringBytes As Byte() = asciiEnc.GetBytes(baseString)
        Using hmac As [Object] = New HMACSHA256(keyBytes)
            Dim hashBaseString As Byte() = hmac.ComputeHash(baseStringBytes)
            signature = Convert.ToBase64String(hashBaseString)
        End Using
        Dim passportSignature As New TokenPassportSignature()
        ' This label must name the hash actually used, HMAC-SHA256, or the signature is rejected.
        passportSignature.algorithm = "HMAC_SHA256"
        passportSignature.Value = signature
        Return passportSignature
    End Function
    'Two routines to create a record object for passing data
    Public Function refRecord(id As String) As RecordRef
        Dim r As New RecordRef
        r.internalId = id
        Return r
    End Function
    ''' <summary>
    ''' The .NET serializer sends type only when typeSpecified is True, so it is set along with
    ''' type.
    ''' </summary>
    Public Function refRecord(id As String, typ As RecordType) As RecordRef
        Dim r As New RecordRef
        r.internalId = id
        r.type = typ
        r.typeSpecified = True
        Return r
    End Function
    Public Function refStringCustomField(id As String, value As String) As StringCustomFieldRef
        Dim s As New StringCustomFieldRef
        s.internalId = id
        s.value = value
        Return s
    End Function
    Public Function refDateCustomField(id As String, value As String) As DateCustomFieldRef
        Dim d As New DateCustomFieldRef
        d.internalId = id
        ' CDate parses with the current culture and throws on text it cannot read.
        d.value = CDate(value)
        Return d
    End Function
    Public Function refBooleanCustomField(id As String, value As String) As BooleanCustomFieldRef
        Dim b As New BooleanCustomFieldRef
        b.internalId = id
        ' CBool accepts "True", "False" or numeric text, where any non-zero number is True.
        b.value = CBool(value)
        Return b
    End Function
    Public Function refListOrRecord(typeID As String, id As String, Optional name As String = "") As ListOrRecordRef
        Dim r As New ListOrRecordRef
        r.typeId = typeID
        r.internalId = id
        ' Name is left unset when empty so that only the id is sent.
        If name <> "" Then r.name = name
        Return r
    End Function
    Public Function refSelectCustomField(id As String, value As ListOrRecordRef) As SelectCustomFieldRef
        Dim s As New SelectCustomFieldRef
        s.internalId = id
        s.value = value
        Return s
    End Function
    ''' <summary>
    ''' Gathers the ERROR entries of a status into "[Code=…] message" lines, and logs each one
    ''' against the serial with good added to the message. Warnings are skipped, so an empty result
    ''' means no errors were reported.
    ''' </summary>
    Public Function GetStatusDetails(Response As Status, serial As String, Optional good As String = "") As String
        Dim msg As String = ""
        'Process the fault
        For i As Integer = 0 To Response.statusDetail.Length - 1
            If Response.statusDetail(i).type = StatusDetailType.ERROR Then
                msg = msg & "[Code=" & Response.statusDetail(i).code & "] " & Response.statusDetail(i).message & vbCrLf
                dbLogError(serial, "qec." & Response.statusDetail(i).code.ToString, Response.statusDetail(i).message & " " & good)
            End If
        Next
        Return msg
    End Function
#Region "buckets"
    ''' <summary>
    ''' Adds an order's quantities to its dated buckets, or removes them when minus is set. Calling
    ''' it with and without minus for the same serial cancels out. For quantity 3 (index 22) and
    ''' multiplier 2 (index 56) with minus set, the order bucket changes by -6.
    ''' </summary>
    Public Sub incrementBuckets(serial As String, Optional minus As Boolean = False)
        Dim wo = dbConfig(serial)
        Dim mult As Integer = 1
        If minus Then mult = -1
        ' The bucket is chosen by the first two characters of the order's TID (index 14). The
        ' amount is booked on the date at index 19.
        Dim sd As buckets = orderBucket(wo(14))
        incrementBucket(wo(19), sd, wo(22) * wo(56) * mult)
        ' When index 48 holds a date, heavy and thin glass amounts (indices 46 and 47) are booked
        ' on it in the glass buckets.
        If wo(48) <> "" Then
            Dim sg1 = heavyBucket_G(wo(14))
            Dim sg2 = thin_Bucket_G(wo(14))
            incrementBucket(wo(48), sg1, wo(46) * wo(56) * mult)
            incrementBucket(wo(48), sg2, wo(47) * wo(56) * mult)
        End If
        ' When index 49 holds a date, the same amounts are booked in the tempering buckets on the
        ' date calculateDaysBefore(1, …) derives from it.
        If wo(49) <> "" Then
            Dim sg1 = heavyBucket_T(wo(14))
            Dim sg2 = thin_Bucket_T(wo(14))
            Dim etaDb As String = calculateDaysBefore(1, wo(49), "")
            incrementBucket(etaDb, sg1, wo(46) * wo(56) * mult)
            incrementBucket(etaDb, sg2, wo(47) * wo(56) * mult)
        End If
    End Sub
    ''' <summary>
    ''' Only the prefixes 01, 03, 04, 06 and 07 are mapped to a bucket.
    ''' </summary>
    Public Function orderBucket(TID As String) As buckets
        If _Left(TID, 2) = "01" Then Return buckets._01
        If _Left(TID, 2) = "03" Then Return buckets._03
        If _Left(TID, 2) = "04" Then Return buckets._04
        If _Left(TID, 2) = "06" Then Return buckets._06
        If _Left(TID, 2) = "07" Then Return buckets._07
    End Function
    ''' <summary>
    ''' Groups 01 and 07 under 11 and groups 03, 04 and 06 under 16, as bucket_GP_Full does. The
    ''' location-then-letter names match its record keys.
    ''' </summary>
    Public Function heavyBucket_G(TID As String) As buckets
        If _Left(TID, 2) = "01" Then Return buckets._11H
        If _Left(TID, 2) = "03" Then Return buckets._16H
        If _Left(TID, 2) = "04" Then Return buckets._16H
        If _Left(TID, 2) = "06" Then Return buckets._16H
        If _Left(TID, 2) = "07" Then Return buckets._11H
    End Function
    Public Function thin_Bucket_G(TID As String) As buckets
        If _Left(TID, 2) = "01" Then Return buckets._11T
        If _Left(TID, 2) = "03" Then Return buckets._16T
        If _Left(TID, 2) = "04" Then Return buckets._16T
        If _Left(TID, 2) = "06" Then Return buckets._16T
        If _Left(TID, 2) = "07" Then Return buckets._11T
    End Function
    ''' <summary>
    ''' Same grouping as the glass buckets, but with the letter first, matching the keys
    ''' bucket_TD_Full builds.
    ''' </summary>
    Public Function heavyBucket_T(TID As String) As buckets
        If _Left(TID, 2) = "01" Then Return buckets._H11
        If _Left(TID, 2) = "03" Then Return buckets._H16
        If _Left(TID, 2) = "04" Then Return buckets._H16
        If _Left(TID, 2) = "06" Then Return buckets._H16
        If _Left(TID, 2) = "07" Then Return buckets._H11
    End Function
    Public Function thin_Bucket_T(TID As String) As buckets
        If _Left(TID, 2) = "01" Then Return buckets._T11
        If _Left(TID, 2) = "03" Then Return buckets._T16
        If _Left(TID, 2) = "04" Then Return buckets._T16
        If _Left(TID, 2) = "06" Then Return buckets._T16
        If _Left(TID, 2) = "07" Then Return buckets._T11
    End Function
    ''' <summary>
    ''' Column positions in a record returned by dbBucketRecord.
    ''' </summary>
    Private Enum bkt
        dt = 0
        loc = 1
        max = 2
        val = 3
    End Enum
    ''' <summary>
    ''' Reports whether adding val would push the sales bucket of location loc on date dt past its
    ''' maximum. The record key is loc plus "$", and a missing record is never full.
    ''' </summary>
    Public Function bucket_Sales_Full(dt As String, loc As String, val As String) As Boolean
        ' A zero amount never fills a bucket.
        If val = 0 Then Return False
        Dim bd() = dbBucketRecord(dt, loc & "$")
        Dim m As String = bd(bkt.max)
        Dim v As String = bd(bkt.val)
        If bd(0) = Nothing Then
            Return False
        Else
            ' Full only when the total would exceed the maximum. With max 100 and 95 already used,
            ' adding 5 gives False and adding 6 gives True.
            If dbl(v) + dbl(val) > dbl(m) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Glass-production check. The location is first folded to 11 or 16, then the key is location
    ''' plus the H/T letter, for example "16H".
    ''' </summary>
    Public Function bucket_GP_Full(dt As String, loc As String, T_H As String, val As String) As Boolean
        If val = 0 Then Return False
        If loc = "01" Or loc = "07" Then loc = "11"
        If loc = "03" Or loc = "04" Or loc = "06" Then loc = "16"
        Dim bd() = dbBucketRecord(dt, loc & T_H)
        Dim m As String = bd(bkt.max)
        Dim v As String = bd(bkt.val)
        If bd(0) = Nothing Then
            Return False
        Else
            If dbl(v) + dbl(val) > dbl(m) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Tempering check. It uses the same folding, but the key puts the letter first, for example
    ''' "H16".
    ''' </summary>
    Public Function bucket_TD_Full(dt As String, loc As String, T_H As String, val As String) As Boolean
        If val = 0 Then Return False
        If loc = "01" Or loc = "07" Then loc = "11"
        If loc = "03" Or loc = "04" Or loc = "06" Then loc = "16"
        Dim bd() = dbBucketRecord(dt, T_H & loc)
        Dim m As String = bd(bkt.max)
        Dim v As String = bd(bkt.val)
        If bd(0) = Nothing Then
            Return False
        Else
            If dbl(v) + dbl(val) > dbl(m) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns three comma-separated numbers for a glass kind and a location. The first two
    ''' characters of loc are used, so "03 - Marietta" works as "03". Unknown locations give
    ''' "0,0,0". Examples: ("T","F","03") gives "6,3,2" and ("T","","03") gives "5,3,2".
    ''' </summary>
    Public Function BLS(H_T_S As String, fab As String, loc As String) As String
        loc = Left(loc, 2)
        Dim capacities(2) As String
        capacities(0) = "0"
        capacities(1) = "0"
        capacities(2) = "0"
        ' H glass, and T glass with fab "F", share the first table. Other T, then S, then any
        ' other value each have their own table.
        If H_T_S = "H" Or (H_T_S = "T" And fab = "F") Then
            If loc = "01" Then
                capacities(0) = "4"
                capacities(1) = "2"
                capacities(2) = "0"
            End If
            If loc = "07" Then
                capacities(0) = "4"
                capacities(1) = "2"
                capacities(2) = "2"
            End If
            If loc = "06" Then
                capacities(0) = "5"
                capacities(1) = "2"
                capacities(2) = "0"
            End If
            If loc = "03" Then
                capacities(0) = "6"
                capacities(1) = "3"
                capacities(2) = "2"
            End If
            If loc = "04" Then
                capacities(0) = "6"
                capacities(1) = "3"
                capacities(2) = "2"
            End If
            'Gulf synthetics are coming from Marietta
            'They must be separially fabricated ... cannot use synthetic capacity - unless they are fabbed at Marietta
        ElseIf H_T_S = "T" Then
            If loc = "01" Then
                capacities(0) = "4"
                capacities(1) = "2"
                capacities(2) = "0"
            End If
            If loc = "07" Then
                capacities(0) = "4"
                capacities(1) = "2"
                capacities(2) = "2"
            End If
            If loc = "06" Then
                capacities(0) = "4"
                capacities(1) = "2"
                capacities(2) = "0"
            End If
            If loc = "03" Then
                capacities(0) = "5"
                capacities(1) = "3"
                capacities(2) = "2"
            End If
            If loc = "04" Then
                capacities(0) = "5"
                capacities(1) = "3"
                capacities(2) = "2"
            End If
        ElseIf H_T_S = "S" Then
            If loc = "01" Then
                capacities(0) = "4"
                capacities(1) = "0"
                capacities(2) = "0"
            End If
            If loc = "07" Then
                capacities(0) = "4"
                capacities(1) = "0"
                capacities(2) = "0"
            End If
            If loc = "06" Then
                capacities(0) = "4"
                capacities(1) = "0"
                capacities(2) = "0"
            End If
            If loc = "03" Then
                capacities(0) = "5"
                capacities(1) = "0"
                capacities(2) = "2"
            End If
            If loc = "04" Then
                capacities(0) = "5"
                capacities(1) = "0"
                capacities(2) = "2"
            End If
        Else
            'fabrication is at Sarasota or PortOrange
            If loc = "01" Then
                capacities(0) = "2"
                capacities(1) = "0"
                capacities(2) = "0"
            End If
            If loc = "07" Then
                capacities(0) = "2"
                capacities(1) = "0"
                capacities(2) = "1"
            End If
            If loc = "06" Then
                capacities(0) = "2"
                capacities(1) = "0"
                capacities(2) = "0"
            End If
            If loc = "03" Then
                capacities(0) = "3"
                capacities(1) = "0"
                capacities(2) = "1"
            End If
            If loc = "04" Then
                capacities(0) = "3"
                capacities(1) = "0"
                capacities(2) = "1"
            End If
        End If
        ' The result always has three entries, because each is preset to "0" before a table may
        ' replace it.
        Return Join(capacities, ",")
    End Function
    ''' <summary>
    ''' Sets loc and due for one work-order type (M, S, D, R or G) from the ship and build codes.
    ''' Both are ByRef, and a ship/build pair or type not listed leaves them untouched.
    ''' </summary>
    Public Sub SetWoVals(ship As String, build As String, typ As String, ByRef loc As String, ByRef due As String, ETA As String, GlassProd As String, BranchDel As String, Transfer As String)
        If ship = "01" And build = "01" Then  'Sarasota to Sarasota
            If typ = "M" Then  'New Order
                loc = "01"
                due = ETA
            End If
            If typ = "S" Or typ = "D" Then 'Sarasota to Sarasota
                loc = "01"
                ' On same-location orders S and D are due the date calculateDaysBefore(2, …)
                ' derives from the ETA.
                due = calculateDaysBefore(2, ETA, "")
                ' If the branch delivery date is given and falls later than the computed due date,
                ' it becomes the due date.
                If BranchDel <> "" Then If CDate(due) < CDate(BranchDel) Then due = BranchDel
            End If
            If typ = "R" Then
                ' R and G go to the tempering location of the group, 11 for Sarasota and Port
                ' Orange or 16 for Albemarle, one day off the branch delivery date.
                loc = "11"
                due = calculateDaysBefore(1, BranchDel, "")
            End If
            If typ = "G" Then
                loc = "11"
                due = calculateDaysBefore(1, BranchDel, "")
            End If
        ElseIf ship = "06" And build = "06" Then 'Albemarle
            'shipped from Albemarle
            If typ = "M" Then  'New Order
                loc = "06"
                due = ETA
            End If
            If typ = "S" Or typ = "D" Then ' synth or double set stock
                loc = "06"
                due = calculateDaysBefore(2, ETA, "")
                If BranchDel <> "" Then If CDate(due) < CDate(BranchDel) Then due = BranchDel
            End If
            If typ = "R" Then
                loc = "16"
                due = calculateDaysBefore(1, BranchDel, "")
            End If
            If typ = "G" Then
                loc = "16"
                due = calculateDaysBefore(1, BranchDel, "")
            End If
        ElseIf ship = "07" And build = "07" Then  'PortOrange
            If typ = "M" Then  'New Order
                loc = "07"
                due = ETA
            End If
            If typ = "S" Or typ = "D" Then
                loc = "07"
                due = calculateDaysBefore(2, ETA, "")
                If BranchDel <> "" Then If CDate(due) < CDate(BranchDel) Then due = BranchDel
            End If
            If typ = "R" Then
                loc = "11"
                due = calculateDaysBefore(1, BranchDel, "")
            End If
            If typ = "G" Then
                loc = "11"
                due = calculateDaysBefore(1, BranchDel, "")
            End If
        ElseIf ship = "03" And build = "06" Then 'Albemarle to Marietta
            'either synth or set stock .... use the transfer date
            If typ = "M" Then
                loc = "03"
                due = ETA
            End If
            If typ = "S" Then
                ' When the ship and build locations differ, S and D stay at the build location and
                ' are due off the transfer date instead of the ETA.
                loc = "06"
                due = calculateDaysBefore(1, Transfer, "")
            End If
            If typ = "D" Then
                loc = "06"
                due = calculateDaysBefore(1, Transfer, "")
            End If
            If typ = "R" Then
                loc = "16"
                due = calculateDaysBefore(1, BranchDel, "")
            End If
            If typ = "G" Then
                loc = "16"
                due = calculateDaysBefore(1, BranchDel, "")
            End If
        ElseIf ship = "04" And build = "06" Then
            If typ = "M" Then
                loc = "04"
                due = ETA
            End If
            If typ = "S" Then
                loc = "06"
                due = calculateDaysBefore(1, Transfer, "")
            End If
            If typ = "D" Then
                loc = "06"
                due = calculateDaysBefore(1, Transfer, "")
            End If
            If typ = "R" Then
                loc = "16"
                due = calculateDaysBefore(1, BranchDel, "")
            End If
            If typ = "G" Then
                loc = "16"
                due = calculateDaysBefore(1, BranchDel, "")
            End If
        ElseIf ship = "07" And build = "01" Then
            If typ = "M" Then  'New Order
                loc = "07"
                due = ETA
            End If
            If typ = "S" Then 'Sarasota to PortOrange
                loc = "01"
                due = calculateDaysBefore(1, Transfer, "")
            End If
            If typ = "D" Then 'Sarasota to PortOrange
                loc = "01"
                due = calculateDaysBefore(1, Transfer, "")
            End If
            If typ = "R" Then
                loc = "11"
                due = calculateDaysBefore(1, BranchDel, "")
            End If
            If typ = "G" Then
                loc = "11"
                due = calculateDaysBefore(1, BranchDel, "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets the transfer destination, source and due date for a work-order type from the ship and
    ''' build codes. A destination of "NO" leaves from and due as they were.
    ''' </summary>
    Public Sub SetToVals(ship As String, build As String, typ As String, ByRef [to] As String, ByRef from As String, ByRef due As String, branchDel As String, Transfer As String)
        If ship = "01" And build = "01" Then
            ' In a single-line If, every statement joined with ":" after Then is part of the
            ' condition, so from and due change only for the matching type.
            If typ = "S" Then [to] = "NO" 'Sarasota to Sarasota
            If typ = "D" Then [to] = "NO" 'Sarasota to Sarasota
            If typ = "G" Then [to] = "01" : from = "11" : due = branchDel
            If typ = "R" Then [to] = "01" : from = "11" : due = branchDel

        ElseIf ship = "03" And build = "06" Then 'Synth - Albemarle to Marietta
            If typ = "S" Then [to] = "03" : from = "06" : due = Transfer 'Albemarle to Marietta
            If typ = "D" Then [to] = "03" : from = "06" : due = Transfer 'Albemarle to Marietta
            If typ = "G" Then [to] = "03" : from = "16" : due = branchDel
            If typ = "R" Then [to] = "03" : from = "16" : due = branchDel

        ElseIf ship = "04" And build = "06" Then 'Synth
            If typ = "S" Then [to] = "04" : from = "06" : due = Transfer 'Albemarle to Murfreesboro
            If typ = "D" Then [to] = "04" : from = "06" : due = Transfer 'Albemarle to Murfreesboro
            If typ = "G" Then [to] = "04" : from = "16" : due = branchDel
            If typ = "R" Then [to] = "04" : from = "16" : due = branchDel

        ElseIf ship = "06" And build = "06" Then 'Synth?
            If typ = "S" Then [to] = "NO"
            If typ = "D" Then [to] = "NO"
            If typ = "G" Then [to] = "06" : from = "16" : due = branchDel
            If typ = "R" Then [to] = "06" : from = "16" : due = branchDel

        ElseIf ship = "07" And build = "07" Then
            If typ = "S" Then [to] = "NO"
            If typ = "D" Then [to] = "NO"
            If typ = "G" Then [to] = "07" : from = "11" : due = branchDel
            If typ = "R" Then [to] = "07" : from = "11" : due = branchDel

        ElseIf ship = "07" And build = "01" Then
            If typ = "D" Then [to] = "NO"
            If typ = "S" Then [to] = "07" : from = "01" : due = Transfer 'Sarasota to PortOrange
            If typ = "G" Then [to] = "07" : from = "11" : due = branchDel
            If typ = "R" Then [to] = "07" : from = "11" : due = branchDel

        ElseIf ship = "03" And build = "01" Then 'Synth
            If typ = "S" Then [to] = "03" : from = "01" : due = Transfer 'Sarasota to Marietta
            ' With Sarasota building for Marietta, D is still sourced from Albemarle while S comes
            ' from Sarasota.
            If typ = "D" Then [to] = "03" : from = "06" : due = Transfer 'Albemarle to Marietta
            If typ = "G" Then [to] = "03" : from = "16" : due = branchDel
            If typ = "R" Then [to] = "03" : from = "16" : due = branchDel

        ElseIf ship = "04" And build = "01" Then 'Synth
            If typ = "S" Then [to] = "04" : from = "01" : due = Transfer 'Sarasota to Murfreesboro
            If typ = "D" Then [to] = "04" : from = "06" : due = Transfer 'Albemarle to Murfreesboro
            If typ = "G" Then [to] = "04" : from = "16" : due = branchDel
            If typ = "R" Then [to] = "04" : from = "16" : due = branchDel
        ElseIf ship = "06" And build = "01" Then
            If typ = "D" Then [to] = "NO"
            If typ = "S" Then [to] = "06" : from = "01" : due = Transfer 'Sarasota to Albemarle
            If typ = "G" Then [to] = "06" : from = "16" : due = branchDel
            If typ = "R" Then [to] = "06" : from = "16" : due = branchDel
        End If
        ' Applied after the location chain, so type M always ends with "NO" whatever the pair.
        If typ = "M" Then [to] = "NO"

    End Sub
    ''' <summary>
    ''' Emails notice of a new customer's first order, with one load sheet attached per serial. The
    ''' text is taken from the first serial's order: customer name and id (indices 30 and 4), TID
    ''' (14) and ETA (19). The customer's first-order flag is then updated.
    ''' </summary>
    Public Sub NewCustomerFirstOrder_Email(serials() As String, Optional send As Integer = -1)
        ' send
        Dim wo = dbConfig(serials(0))
        Dim sTo = "csr.lead@brightline.example; sales.manager@brightline.example"
        Dim sFrom = "orders@brightline.example"
        Dim sSubject = "A new customer’s first order has been submitted!"
        Dim sAttachments As String = ""
        ' Attachment entries are separated by ";;". Two serials give "sheet1;;sheet2".
        For i = 0 To UBound(serials)
            Dim o = dbConfig(serials(i))
            If i > 0 Then sAttachments &= ";;"
            sAttachments &= createLoadSheet(o)
        Next
        Dim sSubject2 As String = IIf(UBound(serials) > 0, "s", "")
        Dim BodyMessage As String = String.Format("{0}({1}) has placed their first order with Brightline Glass.<br> ", wo(30), wo(4)) & _
            String.Format("Order TID: {0} has an ETA of {1} scheduled for delivery. <br><br>", wo(14), CDate_(wo(19), "M/d/yy")) & _
            "CSR Lead: Please call the customer directly thanking them for their order and let them know the ETA that’s scheduled.<br> " & _
            "Sales: Please notify the plant manager and salesperson of this ETA for our first visit.<br><br>" & _
            "Thank you all for making this customer's first impression of Brightline Glass a positive one!<br><br><br>"
        ' send is passed through unchanged and left to sendEmail.
        sendEmail(sTo, sFrom, sAttachments, sSubject, BodyMessage, send)
        ' Runs after sendEmail returns, and only with the first order's customer id.
        dbUpdateCustomer_FirstOrder(wo(4))
    End Sub
    ''' <summary>
    ''' Gathers the order's fields, its image and bill of materials, and the customer's route (index
    ''' 15 of the customer row), and passes them to the PDF routine. The email routine uses its
    ''' result as an attachment entry.
    ''' </summary>
    Public Function createLoadSheet(myOrder As String()) As String
        Dim c As String() = dbCustomer(myOrder(4))
        Dim BarCode As String = myOrder(0)
        Dim TID As String = myOrder(14)
        Dim cust As String = "(" & myOrder(4) & ") " & myOrder(30)
        Dim shipTo As String = myOrder(5)
        Dim shipCode As String = myOrder(6)
        ' IIf evaluates both arguments, so CDate_ is called on index 19 even when index 15 is
        ' blank and "not ordered" is shown.
        Dim loadDate As String = IIf(myOrder(15) = "", "not ordered", CDate_(myOrder(19), "M/d/yy"))
        Dim l_Comment As String = myOrder(20)
        Dim a_mT As String = myOrder(11) & " / " & myOrder(12)
        Dim bar As Drawing.Bitmap = LoadImage(BarCode)
        Dim bom As qeBOM = loadBOM(BarCode)
        Dim CustomSpecs As String = myOrder(1) & " Custom Ordering : "
        Dim specialNotes As String = myOrder(53)
        Dim route As String = c(15)
        Dim loadSheet As String = mPdfCreate.CreateLoadSheet(BarCode, TID, cust, shipTo, shipCode, loadDate, l_Comment, a_mT, bar, bom, CustomSpecs, specialNotes, route, 1)
        Return loadSheet
    End Function
#End Region
    ''' <summary>
    ''' Opens a saved configuration in its product's configurator, as the main window opens a new
    ''' one; the caller resets SerialNum afterwards.
    ''' </summary>
    Public Sub openConfiguration(ByVal serial As String)
        ' A non-numeric serial yields an empty array and takes the same "not found" path as a
        ' missing record.
        Dim config() As String = If(IsNumeric(serial), dbConfig(serial), {})
        If config.Length = 0 OrElse config(0) = "" Then
            MsgBox(String.Format("Configuration {0} not found", serial), MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The saved file is fetched from the database, so a configuration saved on another computer opens too.
        dbConfigRead(CLng(serial), tmpPath & serial & ".xml")
        Dim frm As Form
        Select Case config(ConfigData.Product)
            ' For Pacific Series, the saved file decides between the heavy and the Pacific
            ' configurator.
            Case "Pacific Series" : If HeavyConfigIsHeavy(tmpPath & serial & ".xml") Then frm = frmHeavy Else frm = frmPacific
            Case "Atlantic Series" : frm = frmAtlantic
            Case "Atl-Hybrid Series" : frm = frmHybrid
            Case "Caribbean Series" : frm = frmCaribbean
            Case "Car-Hybrid Series" : frm = frmCarHybrid
            Case "Gulf Series" : frm = frmGulf
            Case "Niagara" : frm = frmNiagara
            Case "EuroBypass" : frm = frmEuroBypass
            Case "EuroGlide" : frm = frmEuroGlide
            ' Direct Glass has no form. Its file is edited through DirectConfigEdit below.
            Case "Direct Glass" : frm = Nothing
            Case Else
                MsgBox(String.Format("{0} configurations have no configurator to open in", config(ConfigData.Product)), MsgBoxStyle.Exclamation)
                Exit Sub
        End Select
        ' Set only after the product is recognised, so the early exits leave SerialNum unchanged.
        SerialNum = CLng(serial)
        If frm Is Nothing Then
            DirectConfigEdit(tmpPath & serial & ".xml")
            Exit Sub
        End If
        ' ShowDialog blocks until the form closes. Disposing a default form instance makes the
        ' next reference to it create a new form.
        frm.ShowDialog()
        frm.Dispose()
    End Sub
End Module
