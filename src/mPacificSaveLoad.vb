Imports System.Xml

''' <summary>
''' Saves and restores configurator state as XML in two shapes. A HeavyDefault document holds one
''' customer's defaults: savePacificDefaults writes it, and loadPacificDefaults or
''' loadPacificHingeDefaults read it back. saveCustomerPacificDefaults and
''' loadCustomerPacificDefaults carry that document between the database and a temporary file in
''' tmpPath. A HeavyConfig document holds a whole configuration: HeavyConfigSave writes it, and
''' HeavyConfigOpen reads it, passing the panel sections through readPanelSections and the two
''' ReadPanel overloads. Writers and readers are paired only by element name, and the shared Loading
''' and loadingDefaultHinge flags are raised while values are pushed into cfgForm.
''' </summary>
Module mPacificSaveLoad
    ''' <summary>
    ''' These hold copies of the last documents written by HeavyConfigSave and savePacificDefaults.
    ''' Each save replaces the previous content.
    ''' </summary>
    Private myConfig As New XmlDocument
    Private myDefault As New XmlDocument
    ''' <summary>
    ''' These are the built-in defaults. loadCustomerPacificDefaults restores the five custDefault
    ''' values to them before each customer read.
    ''' </summary>
    Public custDefaultHinge As defaultHinges = defaultHinges.hngHDSP
    ''' <summary>
    ''' Holds a pivot member such as pivHD (17). Both loaders also move a pivot number found in the
    ''' hinge slot into this field, so after a load it can hold a value first saved as
    ''' custDefaultHinge.
    ''' </summary>
    Public custDefaultPivot As defaultHinges = defaultHinges.pivHD
    ''' <summary>
    ''' When True, loadPacificDefaults checks ckAlt on the form once the hinge has been applied. It
    ''' is saved and read back as Boolean text, so "True" and "False" round-trip and other text
    ''' fails on assignment.
    ''' </summary>
    Public custDefaultHDMM As Boolean = False
    Public custDefaultMiter90 As Boolean = False
    ''' <summary>
    ''' Has no initializer, so it starts as False like the two Boolean fields above.
    ''' loadPacificDefaults reads it only after the hinge has been pushed to the form, so code that
    ''' runs during that step sees the earlier value.
    ''' </summary>
    Public custDefaultMountOverride As Boolean
    ''' <summary>
    ''' True only while SetForm_DefaultHinge is setting form controls.
    ''' </summary>
    Public loadingDefaultHinge As Boolean

    ''' <summary>
    ''' These numbers are written to saved default files through custDefaultHinge and
    ''' custDefaultPivot and read back as numbers, so existing members must keep their values. Both
    ''' loaders treat 17 to 22 as the pivot band, so pivots must stay inside that range and hinges
    ''' outside it.
    ''' </summary>
    Public Enum defaultHinges
        ''' <summary>
        ''' Zero is what hinge_toDefaultHinge returns for text it does not recognise, and it is the
        ''' value of an enum field that was never assigned. SetForm_DefaultHinge has no branch for
        ''' it, so passing it leaves the form as it was.
        ''' </summary>
        undefined = 0

        ''' <summary>
        ''' hngHDSP is the built-in hinge: loadCustomerPacificDefaults resets to it, both loaders
        ''' fall back to it when custDefaultHinge is missing, and both put it back in the hinge slot
        ''' after moving a pivot number out.
        ''' </summary>
        hngHDSP = 1
        hngHDSPA = 2
        hngHDFP = 3
        hngHDOP = 4
        hngHDJM = 5

        ''' <summary>
        ''' The numbering skips 6 here and leaves other gaps below. Because saved files hold these
        ''' numbers, a new member should take an unused number outside 17 to 22 rather than renumber
        ''' an existing one.
        ''' </summary>
        hngBevHDHP = 7
        hngBevHDHPA = 8

        hngSTFP = 10
        hngSTSP = 11
        hngSTSPA = 12
        hngSTOP = 13

        hngBevSTHP = 15
        hngBevSTOP = 16

        ''' <summary>
        ''' pivHD at 17 is the lower bound of the pivot band tested by both loaders. It is also the
        ''' fallback for custDefaultPivot when that element is missing from a defaults file.
        ''' </summary>
        pivHD = 17
        pivBevHD = 19

        ''' <summary>
        ''' pivBevSTEL at 22 is the upper bound of the band. 18 and 20 lie inside the band but name
        ''' no member, so a stored 18 is still moved to custDefaultPivot, and SetForm_DefaultHinge
        ''' then matches no branch for it.
        ''' </summary>
        pivBevST = 21
        pivBevSTEL = 22

        ''' <summary>
        ''' hngHDMaxSP and the members after it sit at 25 and above, outside the pivot band, so the
        ''' loaders keep them in the hinge slot. Their place at the end of the enum does not affect
        ''' any comparison.
        ''' </summary>
        hngHDMaxSP = 25
        hngHDVnaFP = 26

        hngSTGenFP = 27
        hngSTPinHP = 28
    End Enum

    ''' <summary>
    ''' Returns the back plate code for the current customer hinge. ADJ variants share the code of
    ''' their plain hinge. hngHDJM, undefined and the pivot values have no branch and get "SP" from
    ''' the Else.
    ''' </summary>
    Public Function CustDefaultBackPlate() As String

        ' Each branch compares against one member, so order does not change the result. Example:
        ' hngBevSTOP (16) returns "OP" while hngBevSTHP (15) returns "HB". The code follows the
        ' plate shape, not the duty or the bevel.
        If custDefaultHinge = defaultHinges.hngHDSP Then
            Return "SP"
        ElseIf custDefaultHinge = defaultHinges.hngHDSPA Then
            Return "SP"    'ADJ builds keep SP Back plate
        ElseIf custDefaultHinge = defaultHinges.hngHDFP Then
            Return "FP"
        ElseIf custDefaultHinge = defaultHinges.hngHDOP Then
            Return "OP"
        ElseIf custDefaultHinge = defaultHinges.hngBevHDHP Then
            ' Both beveled heavy-duty members, plain and ADJ, give "HB". The same code is returned
            ' for hngBevSTHP and hngSTPinHP further down.
            Return "HB"
        ElseIf custDefaultHinge = defaultHinges.hngBevHDHPA Then
            Return "HB"
        ElseIf custDefaultHinge = defaultHinges.hngSTFP Then
            Return "FP"
        ElseIf custDefaultHinge = defaultHinges.hngSTSP Then
            Return "SP"
        ElseIf custDefaultHinge = defaultHinges.hngSTSPA Then
            Return "SP" 'Adj build keep SP
        ElseIf custDefaultHinge = defaultHinges.hngSTOP Then
            Return "OP"
        ElseIf custDefaultHinge = defaultHinges.hngBevSTHP Then
            Return "HB"
        ElseIf custDefaultHinge = defaultHinges.hngBevSTOP Then
            ' hngBevSTOP is the only member with Bev in its name that returns "OP" rather than
            ' "HB". A new beveled member needs its own branch or it gets "SP" from the Else.
            Return "OP"
        ElseIf custDefaultHinge = defaultHinges.hngHDMaxSP Then
            Return "SP"
        ElseIf custDefaultHinge = defaultHinges.hngHDVnaFP Then
            Return "FP"

        ElseIf custDefaultHinge = defaultHinges.hngSTGenFP Then
            Return "FP"

        ElseIf custDefaultHinge = defaultHinges.hngSTPinHP Then
            Return "HB"
        Else
            Return "SP"
        End If
    End Function

    ''' <summary>
    ''' The text must match the defaultHinge_toString output exactly, including the trailing "*" on
    ''' some names. Unmatched text, including "0", falls off the end and returns the enum default,
    ''' undefined (0).
    ''' </summary>
    Public Function hinge_toDefaultHinge(ByVal hng As String) As defaultHinges
        ' Each test is a whole-string equality on the given text. Leading or trailing spaces, a
        ' missing "*" or a different spelling all fall through to undefined. Branch order has no
        ' effect because no two names are equal.
        If hng = "Heavy Duty Lincoln Short Plate*" Then
            Return defaultHinges.hngHDSP
        ElseIf hng = "Heavy Duty Lincoln Short Plate ADJ" Then
            Return defaultHinges.hngHDSPA
        ElseIf hng = "Heavy Duty Lincoln Full Plate" Then
            Return defaultHinges.hngHDFP
        ElseIf hng = "Heavy Duty Lincoln Offset Plate" Then
            Return defaultHinges.hngHDOP
        ElseIf hng = "Heavy Duty Lincoln Jamb Mount" Then
            Return defaultHinges.hngHDJM
        ElseIf hng = "Heavy Duty Maxum Short Plate ADJ" Then
            Return defaultHinges.hngHDMaxSP
        ElseIf hng = "Heavy Duty Vienna Full Plate" Then
            Return defaultHinges.hngHDVnaFP

        ElseIf hng = "Heavy Duty Lincoln Beveled H-Plate*" Then
            Return defaultHinges.hngBevHDHP
        ElseIf hng = "Heavy Duty Lincoln Beveled H-Plate ADJ" Then
            Return defaultHinges.hngBevHDHPA

        ElseIf hng = "Standard Washington Full Plate*" Then
            Return defaultHinges.hngSTFP
        ElseIf hng = "Standard Washington Short Plate" Then
            Return defaultHinges.hngSTSP
        ElseIf hng = "Standard Washington Short Plate ADJ" Then
            Return defaultHinges.hngSTSPA

        ElseIf hng = "Standard Washington Offset Plate" Then
            Return defaultHinges.hngSTOP

        ElseIf hng = "Standard Geneva Full Plate" Then
            Return defaultHinges.hngSTGenFP

        ElseIf hng = "Standard Washington Beveled H-Plate" Then
            Return defaultHinges.hngBevSTHP
        ElseIf hng = "Standard Washington Beveled Offset Plate" Then
            Return defaultHinges.hngBevSTOP

        ElseIf hng = "Standard Pinnacle Beveled H-Plate" Then
            Return defaultHinges.hngSTPinHP

        ElseIf hng = "Heavy Duty Roosevelt Pivot" Then
            Return defaultHinges.pivHD
        ElseIf hng = "Heavy Duty Roosevelt Pivot Beveled" Then
            Return defaultHinges.pivBevHD
        ElseIf hng = "Standard Roosevelt Pivot Beveled" Then
            Return defaultHinges.pivBevST
        ElseIf hng = "Standard EasyLock Pivot Beveled" Then
            Return defaultHinges.pivBevSTEL

        End If
    End Function

    ''' <summary>
    ''' Inverse of hinge_toDefaultHinge. Each name here must equal the text that function tests for.
    ''' </summary>
    Public Function defaultHinge_toString(ByVal hng As defaultHinges) As String
        ' Example: hngSTFP (10) gives "Standard Washington Full Plate*". Passing that text to
        ' hinge_toDefaultHinge returns 10 again, so the two functions round-trip for every named
        ' member.
        If hng = defaultHinges.hngHDSP Then
            Return "Heavy Duty Lincoln Short Plate*"
        ElseIf hng = defaultHinges.hngHDSPA Then
            Return "Heavy Duty Lincoln Short Plate ADJ"
        ElseIf hng = defaultHinges.hngHDFP Then
            Return "Heavy Duty Lincoln Full Plate"
        ElseIf hng = defaultHinges.hngHDOP Then
            Return "Heavy Duty Lincoln Offset Plate"
        ElseIf hng = defaultHinges.hngHDJM Then
            Return "Heavy Duty Lincoln Jamb Mount"
        ElseIf hng = defaultHinges.hngHDMaxSP Then
            Return "Heavy Duty Maxum Short Plate ADJ"
        ElseIf hng = defaultHinges.hngHDVnaFP Then
            Return "Heavy Duty Vienna Full Plate"

        ElseIf hng = defaultHinges.hngBevHDHP Then
            Return "Heavy Duty Lincoln Beveled H-Plate*"
        ElseIf hng = defaultHinges.hngBevHDHPA Then
            Return "Heavy Duty Lincoln Beveled H-Plate ADJ"

        ElseIf hng = defaultHinges.hngSTFP Then
            Return "Standard Washington Full Plate*"
        ElseIf hng = defaultHinges.hngSTSP Then
            Return "Standard Washington Short Plate"
        ElseIf hng = defaultHinges.hngSTSPA Then
            Return "Standard Washington Short Plate ADJ"
        ElseIf hng = defaultHinges.hngSTOP Then
            Return "Standard Washington Offset Plate"

        ElseIf hng = defaultHinges.hngSTGenFP Then
            Return "Standard Geneva Full Plate"

        ElseIf hng = defaultHinges.hngBevSTHP Then
            Return "Standard Washington Beveled H-Plate"
        ElseIf hng = defaultHinges.hngBevSTOP Then
            Return "Standard Washington Beveled Offset Plate"

        ElseIf hng = defaultHinges.hngSTPinHP Then
            Return "Standard Pinnacle Beveled H-Plate"

        ElseIf hng = defaultHinges.pivHD Then
            Return "Heavy Duty Roosevelt Pivot"
        ElseIf hng = defaultHinges.pivBevHD Then
            Return "Heavy Duty Roosevelt Pivot Beveled"
        ElseIf hng = defaultHinges.pivBevST Then
            Return "Standard Roosevelt Pivot Beveled"
        ElseIf hng = defaultHinges.pivBevSTEL Then
            Return "Standard EasyLock Pivot Beveled"
        Else
            ' The Integer 0 becomes the String "0" on return. hinge_toDefaultHinge has no branch
            ' for "0", so converting undefined, or an unnamed number such as 18, to text and back
            ' gives undefined.
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Stores the current defaults for one customer by way of a temporary XML file that is deleted
    ''' once it has been handed to the database.
    ''' </summary>
    Public Sub saveCustomerPacificDefaults(ByVal custnumb As String)
        ' The temporary file is named after the customer number, which is the same path
        ' loadCustomerPacificDefaults reads into. custnumb must therefore be valid as a file name.
        Dim mySaveFile As String = tmpPath & custnumb & ".xml"
        ' The saved values are taken from the module globals as they stand at this moment. The
        ' form and the module must already hold the customer's choices before this call, because
        ' nothing here reads the form.
        savePacificDefaults(mySaveFile)
        ' The file must be fully written before the database call takes it, and it is removed only
        ' after that call returns.
        dbUpdateCustomerDefault(custnumb, "pacific", mySaveFile)
        ' No Try surrounds these three steps. An exception from savePacificDefaults,
        ' dbUpdateCustomerDefault or Kill goes to the caller, and the steps after the one that
        ' failed do not run.
        Kill(mySaveFile)
    End Sub
    ''' <summary>
    ''' Writes the current Pacific defaults to File under a HeavyDefault root, with Configuration
    ''' set to "Pacific" so the loaders accept it.
    ''' </summary>
    Public Sub savePacificDefaults(ByVal File As String)
        ' A fresh document is built on every call, so no element from an earlier save is carried
        ' over. Only the final copy into myDefault touches state that outlives this routine.
        Dim xmlD As New XmlDocument
        ' Every element below is appended directly under the HeavyDefault root, which is
        ' re-selected each time. The names written here are the keys loadPacificDefaults reads.
        ' Renaming one on only one side drops that value back to its load default.
        xmlD.LoadXml("<HeavyDefault/>")
        ' varX always points at the root, varN and varT hold the element name in turn, and varV
        ' carries the value as Object. This lets Strings, Booleans, enums and numbers all pass to
        ' addElement unchanged.
        Dim varX As XmlNode
        Dim varN As String
        Dim varV As Object
        Dim varT As String
        ' The XPath "//HeavyDefault" finds the root wherever it is. Because every element below is
        ' appended to the root and none is named HeavyDefault, the same node comes back each time.
        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "Configuration"
        ' Both loaders compare this text to "Pacific" exactly. Any other value makes them show
        ' "Invalid Configuration Type" and return before changing a single global.
        varV = "Pacific"
        varT = ""
        ' The element name is always the third argument and the fifth is always "". varN and varT
        ' simply take turns holding the name.
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "Creator"
        ' Creator and CreatedDate are written for reference only. Neither loadPacificDefaults nor
        ' loadPacificHingeDefaults reads them, so changing their format does not affect loading.
        varV = myUser(1)
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "CreatedDate"
        ' In a custom format, "/" is replaced by the current culture's date separator, so this
        ' text depends on the machine's regional settings.
        varV = Today.ToString("M/d/yy")
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "optNORREVO"
        ' optNORREVO is later assigned straight to the Checked property of ckNORREVO on load, so
        ' whatever is saved here must be text that converts to Boolean.
        varV = optNORREVO
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "optHDColor"
        varV = optHDColor
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "optGLColor"
        varV = optGLColor
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "optOptionTop"
        varV = optOptionTop
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "optOptionGL"
        varV = optOptionGL
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "optHingePivot"
        ' On load, only the exact text "Hinge" is tested. Any other value, "Pivot" included, makes
        ' the loader drive the form from custDefaultPivot instead of custDefaultHinge.
        varV = optHingePivot
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "optStdHeavy"
        varV = optStdHeavy
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "custDefaultHinge"
        ' The enum goes in as its number, per the enum's rule. Example: hngSTSP is stored as 11. A
        ' stored 19 in this element is read back as a pivot default when optHingePivot is "Hinge".
        varV = custDefaultHinge
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "custDefaultPivot"
        ' A missing custDefaultPivot element reads back as pivHD (17) in both loaders, so files
        ' without it still give a valid pivot.
        varV = custDefaultPivot
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "custDefaultHDMM"
        ' custDefaultHDMM is the only hinge-related Boolean read by both loaders. Hinge-only loads
        ' keep it but never touch ckAlt.
        varV = custDefaultHDMM
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "custDefaultMiter90"
        varV = custDefaultMiter90
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "custDefaultMountOverride"
        ' Read back by loadPacificDefaults only, and only after SetForm_DefaultHinge has run. The
        ' hinge-only loader leaves it at the False set by loadCustomerPacificDefaults.
        varV = custDefaultMountOverride
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "optPanelInstallB"
        ' The two panel install values are restored on load by SelectedItem, so the saved text
        ' must match an item in cmbPanelInstallB or cmbPanelInstallW exactly.
        varV = optPanelInstallB
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "optPanelInstallW"
        varV = optPanelInstallW
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "optHandle"
        ' optHandle is restored on load as the SelectedIndex of cmbHandle. The saved number must
        ' therefore stay a valid index for that list as long as saved files exist.
        varV = optHandle
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "optHandlePosition"
        varV = optHandlePosition
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "optHandleEdge"
        ' On load, missing handle edge, bottom and hole elements fall back to the texts "3", "36"
        ' and "7/16". None of the three is pushed to a control by loadPacificDefaults.
        varV = optHandleEdge
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "optHandleBottom"
        varV = optHandleBottom
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "optHandleHole"
        varV = optHandleHole
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "optCompressClip"
        varV = optCompressClip
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "optGTW"
        ' optGTW and optSettingBlock fall back to the Integer 0 on load when their elements are
        ' missing.
        varV = optGTW
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "optSettingBlock"
        varV = optSettingBlock
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "optExcludeHinge"
        varV = optExcludeHinge
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "optGlazedKD"
        varV = optGlazedKD
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)


        varX = xmlD.SelectSingleNode("//HeavyDefault") 'Seals
        varT = "optHingeSeal"
        ' On load, optHingeSeal and optDoorStriker are kept only when IsNumeric accepts the saved
        ' text. Anything else becomes sealOpt.noSeal, so these two must be written in a numeric
        ' form.
        varV = optHingeSeal
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "optDoorStriker"
        varV = optDoorStriker
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "optDoorSweep"
        varV = optDoorSweep
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "optDoorDam"
        varV = optDoorDam
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)


        varX = xmlD.SelectSingleNode("//HeavyDefault") 'Cut List
        varT = "HeaderFab"
        ' From here to the end, loadPacificDefaults reads each element by name rather than by
        ' position, so the order of elements in the file is free. Only the names must match.
        varV = HeaderFab
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "ChannelFab"
        varV = ChannelFab
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)


        varX = xmlD.SelectSingleNode("//HeavyDefault") 'Edge Dims
        varT = "HngEdgeTop"
        varV = HngEdgeTop
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "HngEdgeBtm"
        varV = HngEdgeBtm
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        ' vClampEdge is restored with its own current value as the fallback, so a defaults file
        ' without it leaves the current clamp edge in place.
        varT = "vClampEdge"
        varV = vClampEdge
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "twoWallOneBtm"
        varV = twoWallOneBtm
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "twoWallTwoBtm"
        varV = twoWallTwoBtm
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        ' Only AutoClamps is saved in a defaults document. AutoClampTop, AutoClampBtm,
        ' AutoClampWall and AutoClampSeat are written only by HeavyConfigSave and read only by
        ' HeavyConfigOpen.
        varN = "AutoClamps"
        varV = AutoClamps
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        ' The minimum clamp values run from 3 down to 0, then the edge values from 3 down to 1. No
        ' hClampEdge0 is written or read, so adding one means new lines in all four save and load
        ' routines.
        varT = "hClampMin3"
        varV = hClampMin3
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "hClampMin2"
        varV = hClampMin2
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "hClampMin1"
        varV = hClampMin1
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "hClampMin0"
        varV = hClampMin0
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "hClampEdge3"
        varV = hClampEdge3
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "hClampEdge2"
        varV = hClampEdge2
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "hClampEdge1"
        varV = hClampEdge1
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        ' dedOutside falls back on load to its current value passed through CStr, while the
        ' deduction values after it pass their current value unconverted.
        varN = "dedOutside"
        varV = dedOutside
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        ' Each deduction name written here has a matching readNode line in loadPacificDefaults and
        ' HeavyConfigOpen, and a matching write in HeavyConfigSave. A new deduction needs all
        ' four.
        varT = "dedFB"
        varV = dedFB
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "dedSB"
        varV = dedSB
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "dedOB"
        varV = dedOB
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "dedPV"
        varV = dedPV
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "dedBtm"
        varV = dedBtm
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "dedBtmP"
        varV = dedBtmP
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "dedStr"
        varV = dedStr
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "dedTop"
        varV = dedTop
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "dedHS"
        varV = dedHS
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "dedSL"
        varV = dedSL
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "dedSW"
        varV = dedSW
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "dedDD"
        varV = dedDD
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        ' The deductions come in three families: W with six members (CL, CP, HI, LO, NO, HD), B
        ' with five (no HD) and T with three (CL, CP, HI).
        varT = "dedWCL"
        varV = dedWCL
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "dedWCP"
        varV = dedWCP
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "dedWHI"
        varV = dedWHI
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "dedWLO"
        varV = dedWLO
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "dedWNO"
        varV = dedWNO
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "dedWHD"
        varV = dedWHD
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "dedBCL"
        varV = dedBCL
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "dedBCP"
        varV = dedBCP
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "dedBHI"
        varV = dedBHI
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "dedBLO"
        varV = dedBLO
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "dedBNO"
        varV = dedBNO
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "dedTCL"
        varV = dedTCL
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "dedTCP"
        varV = dedTCP
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "dedTHI"
        varV = dedTHI
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)


        varX = xmlD.SelectSingleNode("//HeavyDefault") 'Heavy Mounts and Plumb
        varT = "A_HD_SQ_DEEP"
        ' These nine letter-prefixed mount values use the same names in both save routines and
        ' both full loaders. Each loader keeps the current value when an element is missing.
        varV = A_HD_SQ_DEEP
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "B_HD_MM"
        varV = B_HD_MM
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "C_SD_MM_CRL"
        varV = C_SD_MM_CRL
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "D_SD_MM"
        varV = D_SD_MM
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "E_SD_PV"
        varV = E_SD_PV
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "H_HD_PV"
        varV = H_HD_PV
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "K_SD_MM_DEEP"
        varV = K_SD_MM_DEEP
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "M_HD_SQ"
        varV = M_HD_SQ
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "R_HD_MM_DEEP"
        varV = R_HD_MM_DEEP
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault") 'GTW
        varN = "GTW_U"
        ' The five GTW values and the five GTG values below are each restored with the current
        ' global as fallback, in the same way as the deductions.
        varV = GTW_U
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "GTW_V"
        varV = GTW_V
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "GTW_O"
        varV = GTW_O
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "GTW_1O"
        varV = GTW_1O
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "GTW_2O"
        varV = GTW_2O
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault") 'GTG
        varT = "GTG_135_M"
        ' The GTG group ends at GTG_180. The GTW_Standard and GTW_Offset values that follow are
        ' written after it but belong to the GTW settings.
        varV = GTG_135_M
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "GTG_90_M"
        varV = GTG_90_M
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "GTG_90_FACE"
        varV = GTG_90_FACE
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "GTG_90_RTN"
        varV = GTG_90_RTN
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "GTG_180"
        varV = GTG_180
        varN = ""
        addElement(xmlD, varX, varT, varV, varN) 'End Of GTG

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varN = "GTW_Standard"
        ' On load, GTW_Standard and GTW_Offset use their current value passed through CInt as the
        ' fallback, which rounds a fractional value when the element is missing.
        varV = GTW_Standard
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyDefault")
        varT = "GTW_Offset"
        varV = GTW_Offset
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        ' myDefault keeps a copy of the last defaults document written; each save replaces it.
        myDefault.LoadXml(xmlD.OuterXml)
        ' Save writes to the given path, replacing an existing file. A path that cannot be written
        ' raises an exception to the caller, after myDefault has already taken the new content.
        myDefault.Save(File)
    End Sub



    ''' <summary>
    ''' Copies the customer's stored Pacific defaults to a temporary file, loads them, then deletes
    ''' the file. supressMsg hides the "not set" message, and hngDefaultOnly limits the load to the
    ''' hinge values.
    ''' </summary>
    Public Sub loadCustomerPacificDefaults(ByVal custNumb As String, ByVal btn As Button, Optional ByVal supressMsg As Boolean = False, Optional hngDefaultOnly As Boolean = False)
        ' The five customer defaults are reset first. A missing or unreadable default record then
        ' leaves the built-in hngHDSP, pivHD and False values instead of the previous customer's.
        custDefaultHinge = defaultHinges.hngHDSP
        custDefaultPivot = defaultHinges.pivHD
        custDefaultHDMM = False
        custDefaultMiter90 = False
        custDefaultMountOverride = False

        ' This is the same tmpPath file name that saveCustomerPacificDefaults uses. A load for a
        ' customer therefore overwrites and then deletes any file of that name left in the folder.
        Dim mySaveFile As String = tmpPath & custNumb & ".xml"
        Try
            ' Hinge-only mode reads the same stored record but applies only the hinge values, and
            ' it never turns the button green. custDefaultMiter90 and custDefaultMountOverride
            ' stay at the False set above in this mode.
            If hngDefaultOnly = True Then
                ' dbReadCustomerDefault is asked to put the stored record at mySaveFile, which the
                ' next line then reads. An exception from either call goes to the Catch below,
                ' which skips the rest of the Try.
                dbReadCustomerDefault(custNumb, "pacific", mySaveFile, False)
                loadPacificHingeDefaults(mySaveFile)
            Else
                dbReadCustomerDefault(custNumb, "pacific", mySaveFile, False)
                loadPacificDefaults(mySaveFile)
                ' Green marks a load that raised no exception. A file refused for its
                ' Configuration type returns normally from loadPacificDefaults after its message,
                ' so the button still turns green in that case.
                btn.BackColor = Color.YellowGreen   'Set default button to green
            End If

        Catch ex As Exception
            ' supressMsg silences only the message. The button colour is reset either way, and the
            ' values set before the failure remain, including any that loadPacificDefaults had
            ' already assigned before it threw.
            If supressMsg = False Then MsgBox("Defaults not set yet!")
            ' This line runs in hinge-only mode too, so btn must never be Nothing. HeavyConfigOpen
            ' passes a New Button when frmPacific's button is not in use.
            btn.BackColor = SystemColors.Control 'Clear default button color
        End Try

        ' Deletion is best effort. The file may not exist if the read failed, and that error is
        ' ignored.
        Try
            Kill(mySaveFile)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the hinge and pivot controls on the configurator (cfgForm) to match one defaultHinges value.
    ''' </summary>
    Public Sub SetForm_DefaultHinge(ByVal hng As defaultHinges)

        ' loadingDefaultHinge is True only while this routine drives the form. An unlisted value,
        ' such as undefined, changes nothing on the form.
        loadingDefaultHinge = True

        ' Every branch follows the same order: kind and duty, loadHardwareOptions, model,
        ' LoadBackPlateOptions, back plate, then the adjustable flag. New branches should keep the
        ' model after loadHardwareOptions and the back plate after LoadBackPlateOptions.
        If hng = defaultHinges.hngHDSP Then
            ' cfgCtl finds each control by name on the configurator form, and the texts set here
            ' must match the items those lists hold after loadHardwareOptions and
            ' LoadBackPlateOptions have run.
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Heavy Duty"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Lincoln / Square"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Short Plate"
            ' Example: hngHDSP (1) ends with Hinge, Heavy Duty, Lincoln / Square, Short Plate and
            ' ckAdj cleared. hngHDSPA (2) differs only in checking ckAdj.
            cfgCtl("ckAdj").Checked = False

        ElseIf hng = defaultHinges.hngHDSPA Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Heavy Duty"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Lincoln / Square"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Short Plate"
            cfgCtl("ckAdj").Checked = True

        ElseIf hng = defaultHinges.hngHDFP Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Heavy Duty"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Lincoln / Square"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Full Plate"
            cfgCtl("ckAdj").Checked = False
        ElseIf hng = defaultHinges.hngHDOP Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Heavy Duty"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Lincoln / Square"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Offset Plate"
            cfgCtl("ckAdj").Checked = False

        ElseIf hng = defaultHinges.hngHDJM Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Heavy Duty"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Lincoln / Square"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Jamb Mount"
            cfgCtl("ckAdj").Checked = False

        ElseIf hng = defaultHinges.hngHDMaxSP Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Heavy Duty"
            cfgForm.loadHardwareOptions()
            ' hngHDMaxSP is the only heavy-duty hinge with the Maxum model, and it checks ckAdj,
            ' in line with the ADJ suffix in its display name.
            cfgCtl("cmbHngPivModel").Text = "Maxum / Square"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Short Plate"
            cfgCtl("ckAdj").Checked = True


        ElseIf hng = defaultHinges.hngHDVnaFP Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Heavy Duty"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Vienna / Square"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Full Plate"
            cfgCtl("ckAdj").Checked = False

        ElseIf hng = defaultHinges.hngBevHDHP Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Heavy Duty"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Lincoln / Beveled"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Short Plate"
            cfgCtl("ckAdj").Checked = False

        ElseIf hng = defaultHinges.hngBevHDHPA Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Heavy Duty"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Lincoln / Beveled"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Short Plate"
            cfgCtl("ckAdj").Checked = True

        ElseIf hng = defaultHinges.hngSTFP Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Standard"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Washington / Square"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Full Plate"
            cfgCtl("ckAdj").Checked = False

        ElseIf hng = defaultHinges.hngSTSP Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Standard"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Washington / Square"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Short Plate"
            cfgCtl("ckAdj").Checked = False
        ElseIf hng = defaultHinges.hngSTSPA Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Standard"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Washington / Square"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Short Plate"
            cfgCtl("ckAdj").Checked = True

        ElseIf hng = defaultHinges.hngSTOP Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Standard"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Washington / Square"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Offset Plate"
            cfgCtl("ckAdj").Checked = False

        ElseIf hng = defaultHinges.hngSTGenFP Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Standard"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Geneva / Square"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Full Plate"
            cfgCtl("ckAdj").Checked = False

        ElseIf hng = defaultHinges.hngBevSTHP Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Standard"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Washington / Beveled"
            cfgForm.LoadBackPlateOptions()
            ' "H Back" is the form text for the plate that CustDefaultBackPlate reports as "HB"
            ' for hngBevSTHP and hngSTPinHP.
            cfgCtl("cmbBackPlate").Text = "H Back"
            cfgCtl("ckAdj").Checked = False

        ElseIf hng = defaultHinges.hngBevSTOP Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Standard"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Washington / Beveled"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "Offset Plate"

        ElseIf hng = defaultHinges.hngSTPinHP Then
            cfgCtl("cmbHingePivot").Text = "Hinge"
            cfgCtl("cmbStdHeavy").Text = "Standard"
            cfgForm.loadHardwareOptions()

            ' Pinnacle is a Standard-duty model with a beveled form, and it shares the H Back
            ' plate with hngBevSTHP.
            cfgCtl("cmbHngPivModel").Text = "Pinnacle / Beveled"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("cmbBackPlate").Text = "H Back"
            cfgCtl("ckAdj").Checked = False


        ElseIf hng = defaultHinges.pivHD Then
            ' Pivot branches set no back plate, so the form keeps whatever LoadBackPlateOptions
            ' leaves selected.
            cfgCtl("cmbHingePivot").Text = "Pivot"
            cfgCtl("cmbStdHeavy").Text = "Heavy Duty"
            cfgForm.loadHardwareOptions()
            ' pivHD is the only pivot with a Square model. The three beveled pivots follow.
            cfgCtl("cmbHngPivModel").Text = "Roosevelt / Square"
            cfgForm.LoadBackPlateOptions()
            ' Every pivot branch clears ckAdj, so choosing a pivot default never leaves the
            ' adjustable box checked from an earlier hinge.
            cfgCtl("ckAdj").Checked = False
        ElseIf hng = defaultHinges.pivBevHD Then
            cfgCtl("cmbHingePivot").Text = "Pivot"
            cfgCtl("cmbStdHeavy").Text = "Heavy Duty"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "Roosevelt / Beveled"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("ckAdj").Checked = False


        ElseIf hng = defaultHinges.pivBevST Then
            cfgCtl("cmbHingePivot").Text = "Pivot"
            cfgCtl("cmbStdHeavy").Text = "Standard"
            cfgForm.loadHardwareOptions()
            ' pivBevST shares the model text Roosevelt / Beveled with pivBevHD. The two differ
            ' only in the duty set in cmbStdHeavy.
            cfgCtl("cmbHngPivModel").Text = "Roosevelt / Beveled"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("ckAdj").Checked = False

        ElseIf hng = defaultHinges.pivBevSTEL Then
            cfgCtl("cmbHingePivot").Text = "Pivot"
            cfgCtl("cmbStdHeavy").Text = "Standard"
            cfgForm.loadHardwareOptions()
            cfgCtl("cmbHngPivModel").Text = "EasyLock / Beveled"
            cfgForm.LoadBackPlateOptions()
            cfgCtl("ckAdj").Checked = False

        End If
        ' The flag is cleared even when no branch matched.
        loadingDefaultHinge = False
    End Sub

    ''' <summary>
    ''' Reads a defaults file written by savePacificDefaults into the module values and the form.
    ''' The hinge kind and default hinge are applied to the form before the remaining options are
    ''' read.
    ''' </summary>
    Public Sub loadPacificDefaults(ByVal file As String)
        Dim config As New XmlDocument
        Dim myXml As XmlNode
        Dim varN, iTyp As String

        varN = ""
        ' XmlDocument.Load throws on a missing or malformed file. loadCustomerPacificDefaults
        ' catches that and reports the defaults as not set.
        config.Load(file)
        ' The XmlDocument is itself an XmlNode, so the whole document is handed to readNode as the
        ' starting node for every lookup below.
        myXml = config
        ' A file without a Configuration element gives "", which fails the test below. The message
        ' then shows an empty configuration type.
        iTyp = readNode(myXml, "Configuration", "")

        ' A file saved for another series is refused before any value changes.
        If iTyp <> "Pacific" Then
            MsgBox("Configuration: " & iTyp & vbCrLf & "Invalid Configuration Type for this Series", MsgBoxStyle.Information, "Configuration Load")
            Exit Sub
        End If

        ' Loading stays True across all the assignments below and is cleared only at the end of
        ' this routine.
        Loading = True

        ' Boolean values are read as text with "False" as the fallback, and the conversion to each
        ' global's type happens on assignment.
        optNORREVO = readNode(myXml, "optNORREVO", "False")
        ' The option lists are read into globals here but are pushed to their combo boxes only
        ' after the hinge has been applied to the form.
        optOptionTop = readNode(myXml, "optOptionTop", "")
        optOptionGL = readNode(myXml, "optOptionGL", "")
        ' When the element is missing, the kind defaults to "Hinge", which sends the load down the
        ' hinge branches below.
        optHingePivot = readNode(myXml, "optHingePivot", "Hinge")

        ' The enum values come back as the numbers saved. Missing elements fall back to hngHDSP
        ' and pivHD.
        custDefaultHinge = readNode(myXml, "custDefaultHinge", CInt(defaultHinges.hngHDSP))
        custDefaultPivot = readNode(myXml, "custDefaultPivot", CInt(defaultHinges.pivHD))
        ' custDefaultHDMM is Boolean, so "True" and "False" convert. Other text throws, and
        ' loadCustomerPacificDefaults then reports the defaults as not set.
        custDefaultHDMM = readNode(myXml, "custDefaultHDMM", "False")
        custDefaultMiter90 = readNode(myXml, "custDefaultMiter90", "False")
        ' A pivot value (17 to 22) in the hinge slot while the kind reads "Hinge" is treated as a
        ' pivot default. The form is set from that value first. Then the value moves to
        ' custDefaultPivot, the hinge falls back to hngHDSP and the kind becomes "Pivot". Example:
        ' custDefaultHinge = 19 drives the form to Pivot, Heavy Duty, Roosevelt / Beveled, and
        ' leaves custDefaultPivot = 19 and custDefaultHinge = 1.
        If optHingePivot = "Hinge" And (custDefaultHinge >= 17 And custDefaultHinge <= 22) Then
            SetForm_DefaultHinge(custDefaultHinge)
            custDefaultPivot = custDefaultHinge
            custDefaultHinge = defaultHinges.hngHDSP
            optHingePivot = "Pivot"  '!! Temp fix for a previous Hinge Bug
        ElseIf optHingePivot = "Hinge" Then
            ' Example: kind "Hinge" with custDefaultHinge 11 sets the form to Hinge, Standard,
            ' Washington / Square, Short Plate with ckAdj cleared.
            SetForm_DefaultHinge(custDefaultHinge)
        Else
            ' Any kind other than "Hinge" drives the form from custDefaultPivot. A hinge number
            ' stored there would still take the matching hinge branch of SetForm_DefaultHinge.
            SetForm_DefaultHinge(custDefaultPivot)
        End If
        ' This line can only check ckAlt. A False value leaves the box as it already was.
        If custDefaultHDMM = True Then cfgCtl("ckAlt").Checked = True

        ' When this routine is called through loadCustomerPacificDefaults, the value before this
        ' read is the False set at the start of that routine.
        custDefaultMountOverride = readNode(myXml, "custDefaultMountOverride", "False")

        optPanelInstallB = readNode(myXml, "optPanelInstallB", "")
        optPanelInstallW = readNode(myXml, "optPanelInstallW", "")
        ' Both handle numbers fall back to 0 when missing. optHandle then becomes the
        ' SelectedIndex of cmbHandle a few lines below.
        optHandle = readNode(myXml, "optHandle", CInt(0))
        optHandlePosition = readNode(myXml, "optHandlePosition", CInt(0))
        ' These three are kept as text with the fallbacks "3", "36" and "7/16"; the same "7/16" is
        ' the cmbHole fallback in HeavyConfigOpen.
        optHandleEdge = readNode(myXml, "optHandleEdge", "3")
        optHandleBottom = readNode(myXml, "optHandleBottom", "36")
        optHandleHole = readNode(myXml, "optHandleHole", "7/16")

        ' optNORREVO must hold text convertible to Boolean, such as "True" or "False", for this
        ' assignment to succeed.
        cfgCtl("ckNORREVO").Checked = optNORREVO
        ' SelectedItem selects a value only when it is already one of the list items, so the saved
        ' text must match an item exactly.
        cfgCtl("cmbOptionTop").SelectedItem = optOptionTop
        cfgCtl("cmbOptionGL").SelectedItem = optOptionGL

        cfgCtl("cmbPanelInstallB").SelectedItem = optPanelInstallB
        cfgCtl("cmbPanelInstallW").SelectedItem = optPanelInstallW
        ' SelectedIndex must lie within the handle list. The default 0 needs at least one entry,
        ' and an index out of range throws ArgumentOutOfRangeException.
        cfgCtl("cmbHandle").SelectedIndex = optHandle


        ' The values from here on go only into module globals. No further control is set in this
        ' routine.
        optCompressClip = readNode(myXml, "optCompressClip", "False")
        optExcludeHinge = readNode(myXml, "optExcludeHinge", "False")
        optGTW = readNode(myXml, "optGTW", CInt(0))
        optSettingBlock = readNode(myXml, "optSettingBlock", CInt(0))

        optGlazedKD = readNode(myXml, "optGlazedKD", "Complete Unit")

        ' Anything IsNumeric rejects, including the "" returned for a missing element, falls back
        ' to sealOpt.noSeal. IIf evaluates both arguments, so the node is read twice.
        optHingeSeal = IIf(IsNumeric(readNode(myXml, "optHingeSeal", "")) = True, readNode(myXml, "optHingeSeal", ""), sealOpt.noSeal)

        ' Example: a saved "2" passes IsNumeric and is kept, while saved "abc" or a missing
        ' element becomes sealOpt.noSeal.
        optDoorStriker = IIf(IsNumeric(readNode(myXml, "optDoorStriker", "")) = True, readNode(myXml, "optDoorStriker", ""), sealOpt.noSeal)

        ' Unlike the two seal values, the sweep and dam values are taken as text without a numeric
        ' check, falling back to "Include Sweep" and "No Door Dam".
        optDoorSweep = readNode(myXml, "optDoorSweep", "Include Sweep")
        optDoorDam = readNode(myXml, "optDoorDam", "No Door Dam")

        ' The defaults here are the current global values. A missing element therefore leaves that
        ' setting as it was before the load rather than resetting it. The same holds for the edge,
        ' clamp, deduction, mount, GTW and GTG values below.
        HeaderFab = readNode(myXml, "HeaderFab", CInt(HeaderFab))
        ChannelFab = readNode(myXml, "ChannelFab", CInt(ChannelFab))

        HngEdgeTop = readNode(myXml, "HngEdgeTop", HngEdgeTop)
        HngEdgeBtm = readNode(myXml, "HngEdgeBtm", HngEdgeBtm)

        vClampEdge = readNode(myXml, "vClampEdge", vClampEdge)

        ' Unlike the neighbouring values, these two reset to False when their element is missing
        ' instead of keeping the current value.
        twoWallOneBtm = readNode(myXml, "twoWallOneBtm", CStr(False))
        twoWallTwoBtm = readNode(myXml, "twoWallTwoBtm", CStr(False))

        ' The clamp fallbacks are the current values turned to text with CStr, and the result
        ' converts back to each global's type on assignment.
        AutoClamps = readNode(myXml, "AutoClamps", CStr(AutoClamps))
        hClampMin3 = readNode(myXml, "hClampMin3", CStr(hClampMin3))


        hClampMin2 = readNode(myXml, "hClampMin2", CStr(hClampMin2))
        hClampMin1 = readNode(myXml, "hClampMin1", CStr(hClampMin1))
        hClampMin0 = readNode(myXml, "hClampMin0", CStr(hClampMin0))
        hClampEdge3 = readNode(myXml, "hClampEdge3", CStr(hClampEdge3))
        hClampEdge2 = readNode(myXml, "hClampEdge2", CStr(hClampEdge2))
        hClampEdge1 = readNode(myXml, "hClampEdge1", CStr(hClampEdge1))

        dedOutside = readNode(myXml, "dedOutside", CStr(dedOutside))

        ' From here to the end, the fallbacks are the current values passed without conversion.
        dedFB = readNode(myXml, "dedFB", dedFB)
        dedSB = readNode(myXml, "dedSB", dedSB)
        dedOB = readNode(myXml, "dedOB", dedOB)
        dedPV = readNode(myXml, "dedPV", dedPV)
        dedBtm = readNode(myXml, "dedBtm", dedBtm)
        dedBtmP = readNode(myXml, "dedBtmP", dedBtmP)
        dedStr = readNode(myXml, "dedStr", dedStr)
        dedTop = readNode(myXml, "dedTop", dedTop)
        dedHS = readNode(myXml, "dedHS", dedHS)
        dedSL = readNode(myXml, "dedSL", dedSL)
        dedSW = readNode(myXml, "dedSW", dedSW)
        dedDD = readNode(myXml, "dedDD", dedDD)

        dedWCL = readNode(myXml, "dedWCL", dedWCL)
        dedWCP = readNode(myXml, "dedWCP", dedWCP)
        dedWHI = readNode(myXml, "dedWHI", dedWHI)
        dedWLO = readNode(myXml, "dedWLO", dedWLO)
        dedWNO = readNode(myXml, "dedWNO", dedWNO)
        dedWHD = readNode(myXml, "dedWHD", dedWHD)

        dedBCL = readNode(myXml, "dedBCL", dedBCL)
        dedBCP = readNode(myXml, "dedBCP", dedBCP)
        dedBHI = readNode(myXml, "dedBHI", dedBHI)
        dedBLO = readNode(myXml, "dedBLO", dedBLO)
        dedBNO = readNode(myXml, "dedBNO", dedBNO)

        dedTCL = readNode(myXml, "dedTCL", dedTCL)
        dedTCP = readNode(myXml, "dedTCP", dedTCP)
        dedTHI = readNode(myXml, "dedTHI", dedTHI)

        A_HD_SQ_DEEP = readNode(myXml, "A_HD_SQ_DEEP", A_HD_SQ_DEEP)
        B_HD_MM = readNode(myXml, "B_HD_MM", B_HD_MM)
        C_SD_MM_CRL = readNode(myXml, "C_SD_MM_CRL", C_SD_MM_CRL)
        D_SD_MM = readNode(myXml, "D_SD_MM", D_SD_MM)
        E_SD_PV = readNode(myXml, "E_SD_PV", E_SD_PV)
        H_HD_PV = readNode(myXml, "H_HD_PV", H_HD_PV)
        K_SD_MM_DEEP = readNode(myXml, "K_SD_MM_DEEP", K_SD_MM_DEEP)
        M_HD_SQ = readNode(myXml, "M_HD_SQ", M_HD_SQ)
        R_HD_MM_DEEP = readNode(myXml, "R_HD_MM_DEEP", R_HD_MM_DEEP)

        GTW_U = readNode(myXml, "GTW_U", GTW_U)
        GTW_V = readNode(myXml, "GTW_V", GTW_V)
        GTW_O = readNode(myXml, "GTW_O", GTW_O)
        GTW_1O = readNode(myXml, "GTW_1O", GTW_1O)
        GTW_2O = readNode(myXml, "GTW_2O", GTW_2O)

        GTG_135_M = readNode(myXml, "GTG_135_M", GTG_135_M)
        GTG_90_M = readNode(myXml, "GTG_90_M", GTG_90_M)
        GTG_90_FACE = readNode(myXml, "GTG_90_FACE", GTG_90_FACE)
        GTG_90_RTN = readNode(myXml, "GTG_90_RTN", GTG_90_RTN)
        GTG_180 = readNode(myXml, "GTG_180", GTG_180)

        ' These two are the last values read. Loading is cleared on the next line, so nothing else
        ' runs between them.
        GTW_Standard = readNode(myXml, "GTW_Standard", CInt(GTW_Standard))
        GTW_Offset = readNode(myXml, "GTW_Offset", CInt(GTW_Offset))

        ' Loading is set to False rather than restored. A caller that had Loading True finds it
        ' cleared, and an exception thrown after Loading = True skips this line and leaves it
        ' True.
        Loading = False
    End Sub

    ''' <summary>
    ''' Reads only the hinge kind, hinge, pivot and HDMM values from a defaults file and touches no
    ''' form control. HeavyConfigOpen reaches this through loadCustomerPacificDefaults in hinge-only
    ''' mode.
    ''' </summary>
    Public Sub loadPacificHingeDefaults(ByVal file As String)
        Dim config As New XmlDocument
        Dim myXml As XmlNode
        Dim iTyp As String
        ' The caller's flag is saved because HeavyConfigOpen reaches this routine with Loading
        ' already True and needs it still True afterwards.
        Dim wasLoading As Boolean = Loading

        ' A missing or malformed file throws here, before Loading changes.
        ' loadCustomerPacificDefaults catches the exception.
        config.Load(file)
        myXml = config
        iTyp = readNode(myXml, "Configuration", "")

        If iTyp <> "Pacific" Then
            MsgBox("Configuration: " & iTyp & vbCrLf & "Invalid Configuration Type for this Series", MsgBoxStyle.Information, "Configuration Load")
            ' This early return happens before Loading is touched, so the caller's flag needs no
            ' restoring on this path.
            Exit Sub
        End If

        Loading = True

        optHingePivot = readNode(myXml, "optHingePivot", "Hinge")

        custDefaultHinge = readNode(myXml, "custDefaultHinge", CInt(defaultHinges.hngHDSP))
        custDefaultPivot = readNode(myXml, "custDefaultPivot", CInt(defaultHinges.pivHD))
        ' custDefaultMiter90 and custDefaultMountOverride are not read in this mode, and neither
        ' ckAlt nor any other control is set.
        custDefaultHDMM = readNode(myXml, "custDefaultHDMM", "False")

        ' This is the same pivot-in-hinge-slot remap as in loadPacificDefaults, but it never calls
        ' SetForm_DefaultHinge, so only the module values change and the form is left alone. Keep
        ' the two copies of this test in step.
        If optHingePivot = "Hinge" And (custDefaultHinge >= 17 And custDefaultHinge <= 22) Then
            custDefaultPivot = custDefaultHinge
            custDefaultHinge = defaultHinges.hngHDSP
            optHingePivot = "Pivot"  '!! Temp fix for a previous Hinge Bug
        End If

        ' Restoring the saved flag, rather than setting False, lets HeavyConfigOpen keep Loading
        ' True through the rest of its reads.
        Loading = wasLoading
    End Sub

    ''' <summary>
    ''' Cancelling the dialog leaves FileName empty, so nothing is written. lastFolder seeds the
    ''' starting folder only when it is empty.
    ''' </summary>
    Public Sub saveHeavy()
        Dim Filnam As String = ""
        Dim SaveFileDialog As New SaveFileDialog

        ' When lastFolder is already set, InitialDirectory is not assigned. lastFolder is never
        ' updated from the chosen file here.
        If lastFolder = "" Then
            lastFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            SaveFileDialog.InitialDirectory = lastFolder
        End If

        SaveFileDialog.Filter = "XML Data|*.xml"
        SaveFileDialog.Title = "Save EDI File"
        ' The DialogResult is not used. The FileName check below decides whether to save, and a
        ' cancelled dialog leaves it "".
        SaveFileDialog.ShowDialog()

        Filnam = SaveFileDialog.FileName

        If Filnam <> "" Then
            HeavyConfigSave(Filnam)
            SaveFileDialog.RestoreDirectory = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the whole configuration under a HeavyConfig root: header, form fields, options,
    ''' dimensions, then the right and left panels with their hardware. HeavyConfigOpen reads it
    ''' back by the same element names.
    ''' </summary>
    Public Sub HeavyConfigSave(ByVal File As String)

        ' The whole document is built in memory and written only at the end. An exception partway
        ' through therefore leaves any existing file at that path unchanged.
        Dim xmlD As New XmlDocument
        xmlD.LoadXml("<HeavyConfig/>")
        Dim varX As XmlNode
        Dim varN As String
        Dim varV As Object
        Dim varT As String


        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "Configuration"
        ' HeavyConfigOpen refuses any file whose Configuration is not "Pacific".
        varV = "Pacific"
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        ' frmHeavy saves under the same product, so the file tells openConfiguration which form it is for.
        varN = "HeavyGlass"
        ' True whenever heavyForm is set. HeavyConfigIsHeavy reads this element back and treats a
        ' missing one as False.
        varV = heavyForm IsNot Nothing
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "Creator"
        varV = myUser(1)
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "CreatedDate"
        varV = Today.ToString("M/d/yy")
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "modifiedDescription"
        varV = modifiedDescription
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "additionalNotes"
        varV = additionalNotes
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "CameraAngle"
        ' The angle saved here is restored into CameraAngle on open and then passed to Set_3D.
        varV = GetCameraAngle()
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "txtMultiplier"
        ' Several values are taken straight from form controls rather than module variables, so
        ' the form must reflect the configuration when this runs.
        varV = If(heavyForm Is Nothing, frmPacific.txtMultiplier.Text, "1")
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "UnitQty"
        varV = UnitQty
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "optNORREVO"
        varV = optNORREVO
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        ' The element named "project" holds ckFabDoor.Checked. HeavyConfigOpen reads it back under
        ' the same name, so the two must stay paired.
        varT = "project"
        ' When heavyForm is set, the frmPacific-only controls are not read, and fixed values take
        ' their place: "1", False and "Level", plus False for ckTwoPoints.
        varV = If(heavyForm Is Nothing, frmPacific.ckFabDoor.Checked, False)
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "optHDColor"
        varV = optHDColor
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "optGLColor"
        varV = optGLColor
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "cmbOptionTop"
        ' List selections are saved as the selected item. On open, each one is restored by
        ' SelectedItem, so it must still be an item in that list.
        varV = cfgCtl("cmbOptionTop").SelectedItem
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "cmbOptionGL"
        varV = cfgCtl("cmbOptionGL").SelectedItem
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "cmbHingePivot"
        ' The hinge choice saved here comes from the form, not from custDefaultHinge, so a
        ' configuration keeps its exact hinge even if the customer default changes later.
        varV = cfgCtl("cmbHingePivot").SelectedItem
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "cmbStdHeavy"
        varV = cfgCtl("cmbStdHeavy").SelectedItem
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "cmbHngPivModel"
        varV = cfgCtl("cmbHngPivModel").SelectedItem
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "cmbBackPlate"
        varV = cfgCtl("cmbBackPlate").SelectedItem
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "ckAdj"
        ' ckAdj and ckAlt are saved as their Checked Booleans and restored on open with "False" as
        ' the fallback.
        varV = cfgCtl("ckAdj").Checked
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "ckAlt"
        varV = cfgCtl("ckAlt").Checked
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "cmbPanelInstallB"
        varV = cfgCtl("cmbPanelInstallB").SelectedItem
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "cmbPanelInstallW"
        varV = cfgCtl("cmbPanelInstallW").SelectedItem
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "ckTwoPoints"
        varV = If(heavyForm Is Nothing, frmPacific.ckTwoPoints.Checked, False)
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "txtDW"
        ' Text boxes and labels are saved by their Text. Their values are restored to the same
        ' controls on open, with "" as the fallback for most of them.
        varV = cfgCtl("txtDW").Text
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "txtTotal"
        varV = cfgCtl("txtTotal").Text
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "lblLev"
        varV = cfgCtl("lblLev").Text
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "lblLevT"
        varV = If(heavyForm Is Nothing, frmPacific.lblLevT.Text, "Level")
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "txtDH"
        varV = cfgCtl("txtDH").Text
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "txtUH"
        varV = cfgCtl("txtUH").Text
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "ck3Hinge"
        varV = cfgCtl("ck3Hinge").Checked
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "txt3rd"
        varV = cfgCtl("txt3rd").Text
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "cmbTransom"
        varV = cfgCtl("cmbTransom").SelectedItem
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "cmbHandle"
        ' A configuration saves cmbHandle by its selected item, while a defaults file stores
        ' optHandle and sets the list by index. The two formats are not interchangeable.
        varV = cfgCtl("cmbHandle").SelectedItem
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "ckHandleLeft"
        varV = cfgCtl("ckHandleLeft").Checked
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "txtPS"
        varV = cfgCtl("txtPS").Text
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "txtPE"
        varV = cfgCtl("txtPE").Text
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "txtPB"
        varV = cfgCtl("txtPB").Text
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "txtTB"
        varV = cfgCtl("txtTB").Text
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "cmbHole"
        ' cmbHole is saved and restored through Text, not SelectedItem, with "7/16" as the
        ' fallback on open.
        varV = cfgCtl("cmbHole").Text
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "lblRW"
        varV = cfgCtl("lblRW").Text
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "lblLW"
        varV = cfgCtl("lblLW").Text
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "lblPlumbDistL"
        varV = cfgCtl("lblPlumbDistL").Text
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "lblPlumbDistR"
        varV = cfgCtl("lblPlumbDistR").Text
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "optDetentHinge"
        ' optDetentHinge and optCustDoor are saved only in configurations. Neither appears in a
        ' defaults document.
        varV = optDetentHinge
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "optCompressClip"
        varV = optCompressClip
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "optExcludeHinge"
        varV = optExcludeHinge
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "optCustDoor"
        varV = optCustDoor
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "optGTW"
        varV = optGTW
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "optSettingBlock"
        varV = optSettingBlock
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "optGlazedKD"
        varV = optGlazedKD
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "optHingeSeal"
        varV = optHingeSeal
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "optDoorStriker"
        varV = optDoorStriker
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "optDoorSweep"
        varV = optDoorSweep
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "optDoorDam"
        varV = optDoorDam
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        ' XML names are case sensitive, so the reader must keep asking for "NoDoor" exactly as it
        ' is written here.
        varN = "NoDoor"
        varV = noDoor
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "trapped"
        ' trapped and threshold, like NoDoor, are restored on open with "False" as the fallback.
        varV = trapped
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "threshold"
        varV = threshold
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "HeaderFab"
        varV = HeaderFab
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "ChannelFab"
        varV = ChannelFab
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)


        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "HngEdgeTop"
        varV = HngEdgeTop
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "HngEdgeBtm"
        varV = HngEdgeBtm
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "vClampEdge"
        varV = vClampEdge
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "twoWallOneBtm"
        varV = twoWallOneBtm
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "twoWallTwoBtm"
        varV = twoWallTwoBtm
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "AutoClamps"
        varV = AutoClamps
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        ' These four AutoClamp values appear only in configuration files, and HeavyConfigOpen
        ' keeps the current value when one is missing.
        varT = "AutoClampTop"
        varV = AutoClampTop
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "AutoClampBtm"
        varV = AutoClampBtm
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "AutoClampWall"
        varV = AutoClampWall
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "AutoClampSeat"
        varV = AutoClampSeat
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "hClampMin3"
        varV = hClampMin3
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "hClampMin2"
        varV = hClampMin2
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "hClampMin1"
        varV = hClampMin1
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "hClampMin0"
        varV = hClampMin0
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "hClampEdge3"
        varV = hClampEdge3
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "hClampEdge2"
        varV = hClampEdge2
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "hClampEdge1"
        varV = hClampEdge1
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "dedOutside"
        varV = dedOutside
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "dedFB"
        varV = dedFB
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "dedSB"
        varV = dedSB
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "dedOB"
        varV = dedOB
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "dedPV"
        varV = dedPV
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "dedBtm"
        varV = dedBtm
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "dedBtmP"
        varV = dedBtmP
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "dedStr"
        varV = dedStr
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "dedTop"
        varV = dedTop
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "dedHS"
        varV = dedHS
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "dedSL"
        varV = dedSL
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "dedSW"
        varV = dedSW
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "dedDD"
        varV = dedDD
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "dedWCL"
        varV = dedWCL
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "dedWCP"
        varV = dedWCP
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "dedWHI"
        varV = dedWHI
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "dedWLO"
        varV = dedWLO
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "dedWNO"
        varV = dedWNO
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "dedWHD"
        varV = dedWHD
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "dedBCL"
        varV = dedBCL
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "dedBCP"
        varV = dedBCP
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "dedBHI"
        varV = dedBHI
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "dedBLO"
        varV = dedBLO
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "dedBNO"
        varV = dedBNO
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "dedTCL"
        varV = dedTCL
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "dedTCP"
        varV = dedTCP
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "dedTHI"
        varV = dedTHI
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)


        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "A_HD_SQ_DEEP"
        varV = A_HD_SQ_DEEP
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "B_HD_MM"
        varV = B_HD_MM
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "C_SD_MM_CRL"
        varV = C_SD_MM_CRL
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "D_SD_MM"
        varV = D_SD_MM
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "E_SD_PV"
        varV = E_SD_PV
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "H_HD_PV"
        varV = H_HD_PV
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "K_SD_MM_DEEP"
        varV = K_SD_MM_DEEP
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "M_HD_SQ"
        varV = M_HD_SQ
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "R_HD_MM_DEEP"
        varV = R_HD_MM_DEEP
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)


        varX = xmlD.SelectSingleNode("//HeavyConfig") 'GTW
        varN = "GTW_U"
        varV = GTW_U
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "GTW_V"
        varV = GTW_V
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "GTW_O"
        varV = GTW_O
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "GTW_1O"
        varV = GTW_1O
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "GTW_2O"
        varV = GTW_2O
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig") 'GTG
        varT = "GTG_135_M"
        varV = GTG_135_M
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "GTG_90_M"
        varV = GTG_90_M
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "GTG_90_FACE"
        varV = GTG_90_FACE
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "GTG_90_RTN"
        varV = GTG_90_RTN
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "GTG_180"
        varV = GTG_180
        varN = ""
        addElement(xmlD, varX, varT, varV, varN) 'End Of GTG

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varN = "GTW_Standard"
        varV = GTW_Standard
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "GTW_Offset"
        varV = GTW_Offset
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)
        'End Of GTW

        'Panel Information
        varX = xmlD.SelectSingleNode("//HeavyConfig")
        ' The RightPanels element carries the panel count, and the RightN elements are then
        ' appended inside it. ReadPanel takes the number of Right elements to read from this
        ' value.
        varN = "RightPanels"
        varV = PanelCount(m3dPanel.iLoc.iRight)
        varT = ""
        addElement(xmlD, varX, varN, varV, varT)

        ' s, pc and pc2 are shared by the right and left loops. pc is set again for each panel
        ' before that panel's hardware loop.
        Dim s, pc, pc2 As Integer

        ' Each filled slot becomes Right1, Right2 and so on, numbered from its index plus one; a
        ' Nothing slot writes no element. ReadPanel reads back Right1 to RightN, where N is the
        ' count written above. So the count must equal the number of filled slots, and those slots
        ' must be the first ones in the array.
        For s = 0 To UBound(RightPanel)
            If RightPanel(s) IsNot Nothing Then
                ' Example: with slots 0 and 1 filled, Right1 and Right2 are written under
                ' RightPanels, and PanelCount must have reported 2.
                Dim arr As Integer = s + 1
                ' "//" searches the whole document, so every RightN and LeftN name must be unique.
                ' Hardware paths are qualified by their panel name because "Hardware" repeats in
                ' every panel.
                varX = xmlD.SelectSingleNode("//RightPanels")
                varT = "Right" & arr
                ' addEmptyElement creates the container that the per-panel lookups below find by
                ' its name.
                addEmptyElement(xmlD, varX, varT)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varN = "pType"
                ' Panel fields are written in the order ReadPanel reads them, but ReadPanel finds
                ' each by name, so only the names must stay in step.
                varV = RightPanel(s).pType
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varT = "pLocation"
                varV = RightPanel(s).pLocation
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varN = "pName"
                varV = RightPanel(s).pName
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varT = "pThick"
                varV = RightPanel(s).pThick
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varN = "pGlColor"
                varV = RightPanel(s).pGlColor
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varT = "pWidth"
                varV = RightPanel(s).pWidth
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varN = "levelL1"
                varV = RightPanel(s).levelL1
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varT = "levelS1"
                varV = RightPanel(s).levelS1
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varN = "pSeat1"
                varV = RightPanel(s).pSeat1
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varT = "levelL2"
                varV = RightPanel(s).levelL2
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varN = "pRise1"
                varV = RightPanel(s).pRise1
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varT = "plumbR1"
                varV = RightPanel(s).plumbR1
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varN = "pSeat2"
                varV = RightPanel(s).pSeat2
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varT = "levelL3"
                varV = RightPanel(s).levelL3
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varN = "pRise2"
                varV = RightPanel(s).pRise2
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varT = "plumbR2"
                varV = RightPanel(s).plumbR2
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varN = "pHeight"
                varV = RightPanel(s).pHeight
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varT = "pHeight2"
                varV = RightPanel(s).pHeight2
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varN = "uHeight"
                varV = RightPanel(s).uHeight
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varT = "pAngle"
                varV = RightPanel(s).pAngle
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varN = "pADJ"
                varV = RightPanel(s).pADJ
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varT = "tAngle"
                varV = RightPanel(s).tAngle
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varN = "sMiter"
                varV = RightPanel(s).sMiter
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)
                ' The Tbar values are written flat inside the panel element, not in a child
                ' element. ReadPanel reads them from the panel element in the same way.
                With RightPanel(s).mTbars

                    varX = xmlD.SelectSingleNode("//Right" & arr)
                    varT = "mTbarLocation"
                    ' Inside With, each .field refers to RightPanel(s).mTbars. Its seven values
                    ' end up as siblings of the panel fields.
                    varV = .mTbarLocation
                    varN = ""
                    addElement(xmlD, varX, varT, varV, varN)

                    varX = xmlD.SelectSingleNode("//Right" & arr)
                    varN = "mTbarSpan"
                    varV = .mTbarSpan
                    varT = ""
                    addElement(xmlD, varX, varN, varV, varT)

                    varX = xmlD.SelectSingleNode("//Right" & arr)
                    varT = "mFromEdge"
                    varV = .mFromEdge
                    varN = ""
                    addElement(xmlD, varX, varT, varV, varN)

                    varX = xmlD.SelectSingleNode("//Right" & arr)
                    varN = "mFromBtm"
                    varV = .mFromBtm
                    varT = ""
                    addElement(xmlD, varX, varN, varV, varT)

                    varX = xmlD.SelectSingleNode("//Right" & arr)
                    varT = "mHoleSize"
                    varV = .mHoleSize
                    varN = ""
                    addElement(xmlD, varX, varT, varV, varN)

                    varX = xmlD.SelectSingleNode("//Right" & arr)
                    varN = "mBTB"
                    varV = .mBTB
                    varT = ""
                    addElement(xmlD, varX, varN, varV, varT)

                    varX = xmlD.SelectSingleNode("//Right" & arr)
                    varT = "mDesc"
                    varV = .mDesc
                    varN = ""
                    addElement(xmlD, varX, varT, varV, varN)


                End With

                varX = xmlD.SelectSingleNode("//Right" & arr)
                varN = "Hardware"
                ' mHardware must be an array for every saved panel, because Length fails on
                ' Nothing. An empty array writes a count of 0, and UBound returns -1, so the loop
                ' below is skipped.
                varV = RightPanel(s).mHardware.Length
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                ' pc is the last index of the hardware array, so the loop visits every item once.
                pc = UBound(RightPanel(s).mHardware)
                For pc2 = 0 To pc
                    Dim arr2 As Integer = pc2 + 1
                    With RightPanel(s).mHardware(pc2)

                        ' The panel's Hardware element holds the item count plus the
                        ' Hardware1..HardwareN children. Example: two items give a Hardware
                        ' element with value 2 containing Hardware1 and Hardware2. These are read
                        ' back into mHardware(0) and mHardware(1).
                        varX = xmlD.SelectSingleNode("//Right" & arr & "/Hardware")
                        varN = "Hardware" & arr2
                        addEmptyElement(xmlD, varX, varN)

                        varX = xmlD.SelectSingleNode("//Right" & arr & "/Hardware/Hardware" & arr2)
                        varN = "mHardwareType"
                        ' The five hardware fields are read back by the same names into a new
                        ' pnlHardwareParam for each HardwareN.
                        varV = .mHardwareType
                        varT = ""
                        addElement(xmlD, varX, varN, varV, varT)

                        varX = xmlD.SelectSingleNode("//Right" & arr & "/Hardware/Hardware" & arr2)
                        varT = "mHardwareLocation"
                        varV = .mHardwareLocation
                        varN = ""
                        addElement(xmlD, varX, varT, varV, varN)

                        varX = xmlD.SelectSingleNode("//Right" & arr & "/Hardware/Hardware" & arr2)
                        varN = "mHardwareOffset"
                        varV = .mHardwareOffset
                        varT = ""
                        addElement(xmlD, varX, varN, varV, varT)

                        varX = xmlD.SelectSingleNode("//Right" & arr & "/Hardware/Hardware" & arr2)
                        varT = "mOffsetFrom"
                        varV = .mOffsetFrom
                        varN = ""
                        addElement(xmlD, varX, varT, varV, varN)

                        varX = xmlD.SelectSingleNode("//Right" & arr & "/Hardware/Hardware" & arr2)
                        varN = "mFabDetail"
                        ' On open, mFabDetail falls back to the Integer 0, while the other four
                        ' hardware fields fall back to "".
                        varV = .mFabDetail
                        varT = ""
                        addElement(xmlD, varX, varN, varV, varT)


                    End With
                Next
            End If
        Next


        varX = xmlD.SelectSingleNode("//HeavyConfig")
        varT = "LeftPanels"
        ' LeftPanels is appended to the root after the whole right section, so ReadPanel finds it
        ' as a separate child of HeavyConfig.
        varV = PanelCount(m3dPanel.iLoc.iLeft)
        varN = ""
        addElement(xmlD, varX, varT, varV, varN)

        ' Left panels follow the same rules as the right: Left1..LeftN numbered from index plus
        ' one, no element for a Nothing slot, and the count taken from PanelCount.
        For s = 0 To UBound(LeftPanel)
            If LeftPanel(s) IsNot Nothing Then
                Dim arr As Integer = s + 1
                ' The Left elements go inside LeftPanels, just as the Right elements go inside
                ' RightPanels.
                varX = xmlD.SelectSingleNode("//LeftPanels")
                varN = "Left" & arr
                addEmptyElement(xmlD, varX, varN)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varN = "pType"
                ' Field names and order match the right side exactly. A field added to one side
                ' must be added to the other and to ReadPanel.
                varV = LeftPanel(s).pType
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varT = "pLocation"
                varV = LeftPanel(s).pLocation
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varN = "pName"
                varV = LeftPanel(s).pName
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varT = "pThick"
                varV = LeftPanel(s).pThick
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varN = "pGlColor"
                varV = LeftPanel(s).pGlColor
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varT = "pWidth"
                varV = LeftPanel(s).pWidth
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varN = "levelL1"
                varV = LeftPanel(s).levelL1
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varT = "levelS1"
                varV = LeftPanel(s).levelS1
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varN = "pSeat1"
                varV = LeftPanel(s).pSeat1
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varT = "levelL2"
                varV = LeftPanel(s).levelL2
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varN = "pRise1"
                varV = LeftPanel(s).pRise1
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varT = "plumbR1"
                varV = LeftPanel(s).plumbR1
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varN = "pSeat2"
                varV = LeftPanel(s).pSeat2
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varT = "levelL3"
                varV = LeftPanel(s).levelL3
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varN = "pRise2"
                varV = LeftPanel(s).pRise2
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varT = "plumbR2"
                varV = LeftPanel(s).plumbR2
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varN = "pHeight"
                varV = LeftPanel(s).pHeight
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varT = "pHeight2"
                varV = LeftPanel(s).pHeight2
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varN = "uHeight"
                varV = LeftPanel(s).uHeight
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varT = "pAngle"
                varV = LeftPanel(s).pAngle
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varN = "pADJ"
                varV = LeftPanel(s).pADJ
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varT = "tAngle"
                varV = LeftPanel(s).tAngle
                varN = ""
                addElement(xmlD, varX, varT, varV, varN)

                varX = xmlD.SelectSingleNode("//Left" & arr)
                varN = "sMiter"
                varV = LeftPanel(s).sMiter
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                With LeftPanel(s).mTbars


                    varX = xmlD.SelectSingleNode("//Left" & arr)
                    varT = "mTbarLocation"
                    varV = .mTbarLocation
                    varN = ""
                    addElement(xmlD, varX, varT, varV, varN)

                    varX = xmlD.SelectSingleNode("//Left" & arr)
                    varN = "mTbarSpan"
                    varV = .mTbarSpan
                    varT = ""
                    addElement(xmlD, varX, varN, varV, varT)

                    varX = xmlD.SelectSingleNode("//Left" & arr)
                    varT = "mFromEdge"
                    varV = .mFromEdge
                    varN = ""
                    addElement(xmlD, varX, varT, varV, varN)

                    varX = xmlD.SelectSingleNode("//Left" & arr)
                    varN = "mFromBtm"
                    varV = .mFromBtm
                    varT = ""
                    addElement(xmlD, varX, varN, varV, varT)

                    varX = xmlD.SelectSingleNode("//Left" & arr)
                    varT = "mHoleSize"
                    varV = .mHoleSize
                    varN = ""
                    addElement(xmlD, varX, varT, varV, varN)

                    varX = xmlD.SelectSingleNode("//Left" & arr)
                    varN = "mBTB"
                    varV = .mBTB
                    varT = ""
                    addElement(xmlD, varX, varN, varV, varT)

                    varX = xmlD.SelectSingleNode("//Left" & arr)
                    varT = "mDesc"
                    varV = .mDesc
                    varN = ""
                    addElement(xmlD, varX, varT, varV, varN)


                End With


                ' As on the right side, mHardware must be an array here. An empty one writes 0 and
                ' skips the loop.
                varX = xmlD.SelectSingleNode("//Left" & arr)
                varN = "Hardware"
                varV = LeftPanel(s).mHardware.Length
                varT = ""
                addElement(xmlD, varX, varN, varV, varT)

                ' pc is reassigned for this panel, so the value left over from the right loop does
                ' not carry over.
                pc = UBound(LeftPanel(s).mHardware)
                For pc2 = 0 To pc
                    Dim arr2 As Integer = pc2 + 1
                    With LeftPanel(s).mHardware(pc2)

                        ' Left hardware uses the same HardwareN path shape under the panel's own
                        ' Hardware element.
                        varX = xmlD.SelectSingleNode("//Left" & arr & "/Hardware")
                        varT = "Hardware" & arr2
                        addEmptyElement(xmlD, varX, varT)

                        varX = xmlD.SelectSingleNode("//Left" & arr & "/Hardware/Hardware" & arr2)
                        varT = "mHardwareType"
                        varV = .mHardwareType
                        varN = ""
                        addElement(xmlD, varX, varT, varV, varN)

                        varX = xmlD.SelectSingleNode("//Left" & arr & "/Hardware/Hardware" & arr2)
                        varN = "mHardwareLocation"
                        varV = .mHardwareLocation
                        varT = ""
                        addElement(xmlD, varX, varN, varV, varT)

                        varX = xmlD.SelectSingleNode("//Left" & arr & "/Hardware/Hardware" & arr2)
                        varT = "mHardwareOffset"
                        varV = .mHardwareOffset
                        varN = ""
                        addElement(xmlD, varX, varT, varV, varN)

                        varX = xmlD.SelectSingleNode("//Left" & arr & "/Hardware/Hardware" & arr2)
                        varN = "mOffsetFrom"
                        varV = .mOffsetFrom
                        varT = ""
                        addElement(xmlD, varX, varN, varV, varT)

                        varX = xmlD.SelectSingleNode("//Left" & arr & "/Hardware/Hardware" & arr2)
                        varT = "mFabDetail"
                        varV = .mFabDetail
                        varN = ""
                        addElement(xmlD, varX, varT, varV, varN)


                    End With
                Next
            End If
        Next
        ' myConfig keeps a copy of the last configuration document written; each save replaces it.
        myConfig.LoadXml(xmlD.OuterXml)
        ' The file is written only after both panel loops have finished, so a half-built document
        ' is never saved.
        myConfig.Save(File)
    End Sub

    ''' <summary>
    ''' Whether frmHeavy wrote the file (its HeavyGlass element); a file without one is a Pacific one.
    ''' </summary>
    Public Function HeavyConfigIsHeavy(ByVal file As String) As Boolean
        Dim config As New XmlDocument
        ' Load throws on a missing or malformed file, and this function does not catch the
        ' exception.
        config.Load(file)
        ' The text read converts to Boolean on return. A file without HeavyGlass gives "False" and
        ' so False.
        Return readNode(config, "HeavyGlass", "False")
    End Function

    ''' <summary>
    ''' Same folder and cancel handling as saveHeavy: an empty FileName opens nothing.
    ''' </summary>
    Public Sub openHeavy()
        Dim Filnam As String = ""
        Dim OpenFileDialog As New OpenFileDialog

        If lastFolder = "" Then
            lastFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            OpenFileDialog.InitialDirectory = lastFolder
        End If

        OpenFileDialog.Filter = "XML Data|*.xml"
        OpenFileDialog.Title = "Open EDI File"
        ' As in saveHeavy, the DialogResult is not used, and a cancelled dialog leaves FileName
        ' "".
        OpenFileDialog.ShowDialog()

        Filnam = OpenFileDialog.FileName

        If Filnam <> "" Then
            ' HeavyConfigOpen may still refuse the file after it is chosen if its Configuration is
            ' not "Pacific".
            HeavyConfigOpen(Filnam)
            OpenFileDialog.RestoreDirectory = False
        End If
    End Sub

    ''' <summary>
    ''' Opens a file written by HeavyConfigSave. Values missing from the file fall back to the
    ''' defaults passed to readNode, and several of those defaults are the current global values.
    ''' </summary>
    Public Sub HeavyConfigOpen(ByVal file As String)
        Dim config As New XmlDocument
        Dim myXml As XmlNode
        Dim varX, iTyp As String

        varX = ""
        ' Load throws on a missing or malformed file before Loading or the form changes. The
        ' exception reaches the caller.
        config.Load(file)
        myXml = config
        iTyp = readNode(myXml, "Configuration", "")

        ' A file from another series is refused before HeavyReset runs, so the current form is
        ' kept.
        If iTyp <> "Pacific" Then
            MsgBox("Configuration: " & iTyp & vbCrLf & "Invalid Configuration Type for this form", MsgBoxStyle.Information, "Configuration Load")
            Exit Sub
        End If

        ' Loading stays True through HeavyReset, the customer hinge load and every assignment
        ' below, and is cleared just before setPanels.
        Loading = True

        ' Order: HeavyReset clears the form first. Next, the customer's hinge defaults go into
        ' custDefaultHinge, custDefaultPivot, custDefaultHDMM and optHingePivot. Only then are the
        ' file values applied to the form and globals.
        HeavyReset()
        ' The message is suppressed and only hinge values are loaded. A customer without stored
        ' defaults therefore keeps the built-in hngHDSP and pivHD, and opening continues.
        loadCustomerPacificDefaults(customer(0), If(heavyForm Is Nothing, frmPacific.btnDefault, New Button), True, True)
        modifiedDescription = readNode(myXml, "modifiedDescription", "")
        additionalNotes = readNode(myXml, "additionalNotes", "")
        ' CameraAngle's current value is the fallback, so a file without it keeps the angle left
        ' by HeavyReset, which then goes to Set_3D.
        CameraAngle = readNode(myXml, "CameraAngle", CameraAngle)
        If heavyForm Is Nothing Then frmPacific.txtMultiplier.Text = readNode(myXml, "txtMultiplier", "1")
        If heavyForm Is Nothing Then frmPacific.ckFabDoor.Checked = readNode(myXml, "project", "False")
        ' UnitQty falls back to "1" and converts to the global's type on assignment.
        UnitQty = readNode(myXml, "UnitQty", "1")
        optNORREVO = readNode(myXml, "optNORREVO", "False")
        ' The global is set first, then copied to the checkbox. The "False" fallback always
        ' converts, but a saved value must also be Boolean text.
        cfgCtl("ckNORREVO").Checked = optNORREVO
        optHDColor = readNode(myXml, "optHDColor", "Silver")
        ' The colour lists are selected by their saved text. A colour not in cmbColor or cmbGlass
        ' leaves that list's selection unchanged.
        cfgCtl("cmbColor").SelectedItem = optHDColor
        optGLColor = readNode(myXml, "optGLColor", "Clear")
        cfgCtl("cmbGlass").SelectedItem = optGLColor
        cfgCtl("cmbOptionTop").SelectedItem = readNode(myXml, "cmbOptionTop", "")
        cfgCtl("cmbOptionGL").SelectedItem = readNode(myXml, "cmbOptionGL", "")
        ' Hinge kind, duty, model and back plate are assigned in that order. Each value must
        ' already be an item in its list to be selected.
        cfgCtl("cmbHingePivot").SelectedItem = readNode(myXml, "cmbHingePivot", "Hinge")
        cfgCtl("cmbStdHeavy").SelectedItem = readNode(myXml, "cmbStdHeavy", "Standard")
        cfgCtl("cmbHngPivModel").SelectedItem = readNode(myXml, "cmbHngPivModel", "")
        cfgCtl("cmbBackPlate").SelectedItem = readNode(myXml, "cmbBackPlate", "")
        ' Checked takes the read text converted to Boolean. "True" and "False" work, while other
        ' text throws out of this routine with Loading still True.
        cfgCtl("ckAdj").Checked = readNode(myXml, "ckAdj", "False")
        cfgCtl("ckAlt").Checked = readNode(myXml, "ckAlt", "False")
        cfgCtl("cmbPanelInstallB").SelectedItem = readNode(myXml, "cmbPanelInstallB", "")
        cfgCtl("cmbPanelInstallW").SelectedItem = readNode(myXml, "cmbPanelInstallW", "")
        cfgCtl("txtDW").Text = readNode(myXml, "txtDW", "")
        cfgCtl("txtTotal").Text = readNode(myXml, "txtTotal", "")
        ' lblLev and lblLevT fall back to "Level", which matches the fixed text HeavyConfigSave
        ' writes for lblLevT when heavyForm is set.
        cfgCtl("lblLev").Text = readNode(myXml, "lblLev", "Level")
        If heavyForm Is Nothing Then frmPacific.lblLevT.Text = readNode(myXml, "lblLevT", "Level")
        cfgCtl("txtDH").Text = readNode(myXml, "txtDH", "")
        cfgCtl("txtUH").Text = readNode(myXml, "txtUH", "")
        cfgCtl("ck3Hinge").Checked = readNode(myXml, "ck3Hinge", "False")
        ' txt3rd falls back to "0", while the other text boxes here fall back to "".
        cfgCtl("txt3rd").Text = readNode(myXml, "txt3rd", "0")
        cfgCtl("cmbTransom").SelectedItem = readNode(myXml, "cmbTransom", "")
        ' cmbHandle is restored by its saved item here, not by index as loadPacificDefaults does
        ' with optHandle.
        cfgCtl("cmbHandle").SelectedItem = readNode(myXml, "cmbHandle", "")
        cfgCtl("txtPS").Text = readNode(myXml, "txtPS", "")
        cfgCtl("txtPE").Text = readNode(myXml, "txtPE", "")
        cfgCtl("txtPB").Text = readNode(myXml, "txtPB", "")
        cfgCtl("txtTB").Text = readNode(myXml, "txtTB", "")
        ' cmbHole uses Text rather than SelectedItem, so its value is set even when it is not an
        ' item of the list.
        cfgCtl("cmbHole").Text = readNode(myXml, "cmbHole", "7/16")
        cfgCtl("ckHandleLeft").Checked = readNode(myXml, "ckHandleLeft", "False")
        cfgCtl("lblLW").Text = readNode(myXml, "lblLW", "")
        cfgCtl("lblRW").Text = readNode(myXml, "lblRW", "")
        ' The fallback is the Integer 0, which becomes text when assigned to the label.
        cfgCtl("lblPlumbDistL").Text = readNode(myXml, "lblPlumbDistL", 0)
        cfgCtl("lblPlumbDistR").Text = readNode(myXml, "lblPlumbDistR", 0)
        ' optDetentHinge and optCustDoor are restored only here, because only configurations
        ' contain them.
        optDetentHinge = readNode(myXml, "optDetentHinge", "False")
        optCompressClip = readNode(myXml, "optCompressClip", "False")
        optExcludeHinge = readNode(myXml, "optExcludeHinge", "False")
        optCustDoor = readNode(myXml, "optCustDoor", "False")

        ' optGTW and optSettingBlock fall back to 0, as in loadPacificDefaults.
        optGTW = readNode(myXml, "optGTW", CInt(0))
        optSettingBlock = readNode(myXml, "optSettingBlock", CInt(0))
        optGlazedKD = readNode(myXml, "optGlazedKD", "Complete Unit")

        ' IIf evaluates both arguments, so the node is read twice either way. Anything IsNumeric
        ' rejects, including the "" returned for a missing element, becomes sealOpt.noSeal.
        optHingeSeal = IIf(IsNumeric(readNode(myXml, "optHingeSeal", "")) = True, readNode(myXml, "optHingeSeal", ""), sealOpt.noSeal)

        optDoorStriker = IIf(IsNumeric(readNode(myXml, "optDoorStriker", "")) = True, readNode(myXml, "optDoorStriker", ""), sealOpt.noSeal)

        optDoorSweep = readNode(myXml, "optDoorSweep", "Include Sweep")
        optDoorDam = readNode(myXml, "optDoorDam", "No Door Dam")

        noDoor = readNode(myXml, "NoDoor", "False")
        trapped = readNode(myXml, "trapped", "False")
        threshold = readNode(myXml, "threshold", "False")

        ' The defaults are the current globals, so a missing element keeps the value set by
        ' HeavyReset or earlier code. The same holds for the dimension, clamp, deduction, mount,
        ' GTW and GTG values that follow.
        HeaderFab = readNode(myXml, "HeaderFab", CInt(HeaderFab))
        ChannelFab = readNode(myXml, "ChannelFab", CInt(ChannelFab))

        HngEdgeTop = readNode(myXml, "HngEdgeTop", HngEdgeTop)
        HngEdgeBtm = readNode(myXml, "HngEdgeBtm", HngEdgeBtm)

        vClampEdge = readNode(myXml, "vClampEdge", vClampEdge)

        ' A missing element resets these two to False instead of keeping the current value.
        twoWallOneBtm = readNode(myXml, "twoWallOneBtm", CStr(False))
        twoWallTwoBtm = readNode(myXml, "twoWallTwoBtm", CStr(False))

        AutoClamps = readNode(myXml, "AutoClamps", CStr(AutoClamps))
        ' AutoClampTop to AutoClampSeat are read only here, because only HeavyConfigSave writes
        ' them.
        AutoClampTop = readNode(myXml, "AutoClampTop", CStr(AutoClampTop))
        AutoClampBtm = readNode(myXml, "AutoClampBtm", CStr(AutoClampBtm))
        AutoClampWall = readNode(myXml, "AutoClampWall", CStr(AutoClampWall))
        AutoClampSeat = readNode(myXml, "AutoClampSeat", CStr(AutoClampSeat))
        hClampMin3 = readNode(myXml, "hClampMin3", CStr(hClampMin3))


        hClampMin2 = readNode(myXml, "hClampMin2", CStr(hClampMin2))
        hClampMin1 = readNode(myXml, "hClampMin1", CStr(hClampMin1))
        hClampMin0 = readNode(myXml, "hClampMin0", CStr(hClampMin0))
        hClampEdge3 = readNode(myXml, "hClampEdge3", CStr(hClampEdge3))
        hClampEdge2 = readNode(myXml, "hClampEdge2", CStr(hClampEdge2))
        hClampEdge1 = readNode(myXml, "hClampEdge1", CStr(hClampEdge1))

        dedOutside = readNode(myXml, "dedOutside", CStr(dedOutside))

        ' As in loadPacificDefaults, the deductions and the values after them pass their current
        ' value as the fallback without conversion.
        dedFB = readNode(myXml, "dedFB", dedFB)
        dedSB = readNode(myXml, "dedSB", dedSB)
        dedOB = readNode(myXml, "dedOB", dedOB)
        dedPV = readNode(myXml, "dedPV", dedPV)
        dedBtm = readNode(myXml, "dedBtm", dedBtm)
        dedBtmP = readNode(myXml, "dedBtmP", dedBtmP)
        dedStr = readNode(myXml, "dedStr", dedStr)
        dedTop = readNode(myXml, "dedTop", dedTop)
        dedHS = readNode(myXml, "dedHS", dedHS)
        dedSL = readNode(myXml, "dedSL", dedSL)
        dedSW = readNode(myXml, "dedSW", dedSW)
        dedDD = readNode(myXml, "dedDD", dedDD)


        dedWCL = readNode(myXml, "dedWCL", dedWCL)
        dedWCP = readNode(myXml, "dedWCP", dedWCP)
        dedWHI = readNode(myXml, "dedWHI", dedWHI)
        dedWLO = readNode(myXml, "dedWLO", dedWLO)
        dedWNO = readNode(myXml, "dedWNO", dedWNO)
        dedWHD = readNode(myXml, "dedWHD", dedWHD)

        dedBCL = readNode(myXml, "dedBCL", dedBCL)
        dedBCP = readNode(myXml, "dedBCP", dedBCP)
        dedBHI = readNode(myXml, "dedBHI", dedBHI)
        dedBLO = readNode(myXml, "dedBLO", dedBLO)
        dedBNO = readNode(myXml, "dedBNO", dedBNO)

        dedTCL = readNode(myXml, "dedTCL", dedTCL)
        dedTCP = readNode(myXml, "dedTCP", dedTCP)
        dedTHI = readNode(myXml, "dedTHI", dedTHI)

        A_HD_SQ_DEEP = readNode(myXml, "A_HD_SQ_DEEP", A_HD_SQ_DEEP)
        B_HD_MM = readNode(myXml, "B_HD_MM", B_HD_MM)
        C_SD_MM_CRL = readNode(myXml, "C_SD_MM_CRL", C_SD_MM_CRL)
        D_SD_MM = readNode(myXml, "D_SD_MM", D_SD_MM)
        E_SD_PV = readNode(myXml, "E_SD_PV", E_SD_PV)
        H_HD_PV = readNode(myXml, "H_HD_PV", H_HD_PV)
        K_SD_MM_DEEP = readNode(myXml, "K_SD_MM_DEEP", K_SD_MM_DEEP)
        M_HD_SQ = readNode(myXml, "M_HD_SQ", M_HD_SQ)
        R_HD_MM_DEEP = readNode(myXml, "R_HD_MM_DEEP", R_HD_MM_DEEP)

        GTW_U = readNode(myXml, "GTW_U", GTW_U)
        GTW_V = readNode(myXml, "GTW_V", GTW_V)
        GTW_O = readNode(myXml, "GTW_O", GTW_O)
        GTW_1O = readNode(myXml, "GTW_1O", GTW_1O)
        GTW_2O = readNode(myXml, "GTW_2O", GTW_2O)

        GTG_135_M = readNode(myXml, "GTG_135_M", GTG_135_M)
        GTG_90_M = readNode(myXml, "GTG_90_M", GTG_90_M)
        GTG_90_FACE = readNode(myXml, "GTG_90_FACE", GTG_90_FACE)
        GTG_90_RTN = readNode(myXml, "GTG_90_RTN", GTG_90_RTN)
        GTG_180 = readNode(myXml, "GTG_180", GTG_180)

        GTW_Standard = readNode(myXml, "GTW_Standard", CInt(GTW_Standard))
        GTW_Offset = readNode(myXml, "GTW_Offset", CInt(GTW_Offset))

        ' Panels must be read into RightPanel and LeftPanel before setPanels and Display run
        ' below. ckTwoPoints is applied only after the panel arrays are filled.
        readPanelSections(myXml)

        ' When heavyForm is set this line is skipped, and the False that HeavyConfigSave wrote for
        ' ckTwoPoints is not used.
        If heavyForm Is Nothing Then frmPacific.ckTwoPoints.Checked = readNode(myXml, "ckTwoPoints", "False")

        ' Loading is cleared before setPanels, Set_3D and Display, so those calls run only after
        ' every global and control has its file value.
        Loading = False

        ' The form is rebuilt from RightPanel and LeftPanel only now, after readPanelSections has
        ' filled them.
        cfgForm.setPanels()

        ' Set_3D receives the CameraAngle restored above, and Display runs last.
        cfgForm.Set_3D(CameraAngle)
        cfgForm.Display()
    End Sub

    ''' <summary>
    ''' Walks the HeavyConfig root and passes the RightPanels and LeftPanels elements to ReadPanel
    ''' together with their side letter.
    ''' </summary>
    Private Sub readPanelSections(ByRef myXml As XmlNode)
        Dim config As New XmlDocument

        ' myXml arrives as the XmlDocument that HeavyConfigOpen loaded. This assignment is an
        ' implicit cast that fails for any other kind of XmlNode, and the New document created
        ' above is discarded.
        config = myXml
        ' For a file written by HeavyConfigSave this matches the single root, so the outer loop
        ' runs once. A document whose root has another name gives no iterations.
        Dim nodeList As XmlNodeList = config.SelectNodes("//HeavyConfig")

        ' Only direct children of HeavyConfig are inspected. Everything other than RightPanels and
        ' LeftPanels is skipped here because those values are read by name elsewhere.
        For Each heavyNode As XmlNode In nodeList
            ' ChildNodes lists direct children in document order, so RightPanels is handled before
            ' LeftPanels, as HeavyConfigSave writes them.
            For cnt As Integer = 0 To heavyNode.ChildNodes.Count - 1

                Dim testName As XmlNode = heavyNode.ChildNodes.Item(cnt)

                ' Name comparison is exact and case sensitive. Any other child, or a text or
                ' comment node, matches no Case and is passed over.
                Select Case testName.Name

                    Case "RightPanels"
                        ReadPanel(testName, "R")
                    Case "LeftPanels"
                        ReadPanel(testName, "L")

                End Select

            Next
        Next

    End Sub

    ''' <summary>
    ''' This overload takes a side letter: "R" fills RightPanel, and any other value fills
    ''' LeftPanel.
    ''' </summary>
    Private Sub ReadPanel(ByRef xml As XmlNode, ByVal side As String)
        Dim c As Integer
        ' Only "R" selects the right side. "L", "" or any other text goes to the left branch.
        If side = "R" Then
            ' c is the count minus one, so a count of 0 runs no iterations. RightPanel must
            ' already have at least that many slots, because nothing here resizes it.
            c = CInt(readNodeItem(xml, "RightPanels", "") - 1)
            ' Example: RightPanels holding 2 gives c = 1, which reads Right1 into RightPanel(0)
            ' and Right2 into RightPanel(1).
            For cnt As Integer = 0 To c
                ' Only slots 0 to c are assigned. Slots beyond the count keep whatever they held
                ' before this call.
                Dim testXML As XmlNode = readNodeXml(xml, "Right" & cnt + 1)
                ' With one argument, this call resolves to the ReadPanel function below, not to
                ' this two-argument sub.
                RightPanel(cnt) = ReadPanel(testXML)
            Next
        Else
            ' Same rules as the right side: the count comes from LeftPanels, the elements are
            ' Left1..LeftN, and LeftPanel must already be large enough.
            c = CInt(readNodeItem(xml, "LeftPanels", "") - 1)
            ' Example: LeftPanels holding 0 gives c = -1, so no left slot is assigned.
            For cnt As Integer = 0 To c
                Dim testXML As XmlNode = readNodeXml(xml, "Left" & cnt + 1)
                LeftPanel(cnt) = ReadPanel(testXML)
            Next
        End If


    End Sub

    ''' <summary>
    ''' Builds one panel from its RightN or LeftN element. Missing elements take the defaults given
    ''' here, such as a thickness of 0.375 and glass colour "Clear".
    ''' </summary>
    Private Function ReadPanel(ByVal xml As XmlNode) As m3dPanel.PanelDims
        ' A new PanelDims is filled field by field from this panel's element, and the finished
        ' object is returned to the caller's slot.
        Dim p As New m3dPanel.PanelDims
        Dim c As Integer

        p.pType = readNode(xml, "pType", "")
        p.pLocation = readNode(xml, "pLocation", "")
        p.pName = readNode(xml, "pName", "")
        ' pThick falls back to 0.375 and levelS1 to "Level". Most other text fields fall back to
        ' "", and pADJ to False.
        p.pThick = readNode(xml, "pThick", 0.375)
        p.pGlColor = readNode(xml, "pGlColor", "Clear")
        p.pWidth = readNode(xml, "pWidth", "")
        p.levelL1 = readNode(xml, "levelL1", "")
        p.levelS1 = readNode(xml, "levelS1", "Level")
        p.pSeat1 = readNode(xml, "pSeat1", "")
        p.levelL2 = readNode(xml, "levelL2", "")
        p.pRise1 = readNode(xml, "pRise1", "")
        p.plumbR1 = readNode(xml, "plumbR1", "")
        p.pSeat2 = readNode(xml, "pSeat2", "")
        p.levelL3 = readNode(xml, "levelL3", "")
        p.pRise2 = readNode(xml, "pRise2", "")
        p.plumbR2 = readNode(xml, "plumbR2", "")
        p.pHeight = readNode(xml, "pHeight", "")
        p.pHeight2 = readNode(xml, "pHeight2", "")
        p.uHeight = readNode(xml, "uHeight", "")
        p.pAngle = readNode(xml, "pAngle", "")
        p.pADJ = readNode(xml, "pADJ", False)
        p.tAngle = readNode(xml, "tAngle", "")
        p.sMiter = readNode(xml, "sMiter", "")

        ' The Tbar values are read from the panel element itself, matching the flat layout that
        ' HeavyConfigSave writes.
        With p.mTbars
            ' mTbarLocation falls back to 1, while the other Tbar numbers fall back to 0 and mBTB
            ' to False.
            .mTbarLocation = readNode(xml, "mTbarLocation", CInt(1))
            .mTbarSpan = readNode(xml, "mTbarSpan", CInt(0))
            .mFromEdge = readNode(xml, "mFromEdge", CInt(0))
            .mFromBtm = readNode(xml, "mFromBtm", CInt(0))
            .mHoleSize = readNode(xml, "mHoleSize", CInt(0))
            .mBTB = readNode(xml, "mBTB", False)
            .mDesc = readNode(xml, "mDesc", "")
        End With

        ' A missing Hardware element reads as 0, which gives c = -1 and no iterations. Example: a
        ' count of 3 gives c = 2 and reads Hardware1 to Hardware3 into mHardware(0) to
        ' mHardware(2).
        c = CInt(readNodeItem(xml, "Hardware", 0) - 1)
        For cnt As Integer = 0 To c
            ' Each HardwareN is looked up by name from the panel node. The number is cnt + 1,
            ' matching the numbering HeavyConfigSave used.
            Dim testXML2 As XmlNode = readNodeXml(xml, "Hardware" & cnt + 1)
            Dim tmpItm As New pnlHardwareParam

            tmpItm.mHardwareType = readNode(testXML2, "mHardwareType", "")
            tmpItm.mHardwareLocation = readNode(testXML2, "mHardwareLocation", "")
            tmpItm.mHardwareOffset = readNode(testXML2, "mHardwareOffset", "")
            tmpItm.mOffsetFrom = readNode(testXML2, "mOffsetFrom", "")
            ' Four fields fall back to "" and mFabDetail to the Integer 0, matching the values
            ' that HeavyConfigSave writes for them.
            tmpItm.mFabDetail = readNode(testXML2, "mFabDetail", CInt(0))

            ' ReDim Preserve grows the array by one slot per item and keeps the earlier items.
            ' With no items, mHardware stays as New PanelDims left it.
            ReDim Preserve p.mHardware(cnt)
            p.mHardware(cnt) = tmpItm

        Next

        ' The caller stores the returned panel in RightPanel or LeftPanel at index cnt, one below
        ' the N in its element name.
        Return p
    End Function
End Module
