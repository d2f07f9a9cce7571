' Shows a customer's saved order defaults as a text report in txtList. It lists each setting whose
' stored value differs from the built-in system default and, when ckShow is ticked, each setting
' that matches both the system default and the current value. On Shown the form fills its label
' and the Pacific/Direct selector, then clears the loading flag so that later changes to the
' selector or checkbox rebuild the report through loadDefaults. Each rebuild fetches the
' customer's default XML from the database into a temp file, checks its Configuration node against
' the chosen series, and passes each known tag to compareAndShow, which appends report lines.
Imports System.Xml

Public Class frmDefaultViewer
    ''' <summary>
    ''' Customer or group ID; it is used both for the database lookups and as the temp XML file
    ''' name, so it must be set before the form is shown.
    ''' </summary>
    Public Cust As String = ""
    ''' <summary>
    ''' Set by the caller before showing. True lets the user switch between Direct and Pacific;
    ''' False locks the selector on Pacific.
    ''' </summary>
    Public direct As Boolean
    ''' <summary>
    ''' Starts True so that control events raised while Shown sets up the selector and checkbox do
    ''' not run a report before setup finishes.
    ''' </summary>
    Dim loading As Boolean = True

    ''' <summary>
    ''' Runs once when the form first appears. It sets up the controls, then builds the first report
    ''' itself with a single explicit loadDefaults call.
    ''' </summary>
    Private Sub frmDefaultViewer_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim cstDetail() As String = mDataSQL.dbCustomer(Cust)

        ' Element 1 of the customer detail array is the text shown in the label; an array shorter
        ' than two elements would throw here.
        lblCust.Text = cstDetail(1)
        ' Assigning cmb.Text may raise SelectedIndexChanged, but loading is still True, so that
        ' handler returns without building a report.
        If direct Then
            cmb.Enabled = True
            cmb.Text = "Direct"
        Else
            cmb.Enabled = False
            cmb.Text = "Pacific"
        End If
        ' Unchecking here keeps the first report limited to differences; any CheckedChanged this
        ' raises is also ignored while loading is True.
        ckShow.Checked = False
        ' The flag is cleared only after all control values are in place, so the following call
        ' produces exactly one report.
        loading = False
        loadDefaults()
    End Sub

    ''' <summary>
    ''' Rebuilds the report for whichever series is now selected.
    ''' </summary>
    Private Sub cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb.SelectedIndexChanged
        loadDefaults()
    End Sub

    ''' <summary>
    ''' Rebuilds the report so that matching settings are added or dropped according to the
    ''' checkbox.
    ''' </summary>
    Private Sub ckShow_CheckedChanged(sender As Object, e As EventArgs) Handles ckShow.CheckedChanged
        loadDefaults()
    End Sub

    ''' <summary>
    ''' Chooses the loader by the exact selector text. Any other text leaves the previous report in
    ''' txtList unchanged.
    ''' </summary>
    Private Sub loadDefaults()
        If loading Then Exit Sub

        If cmb.Text = "Direct" Then
            loadDirectDefaults()
        End If
        If cmb.Text = "Pacific" Then
            loadPacificDefaults()
        End If

        ' Clears any highlighted text left over from the rebuilt report.
        txtList.SelectionLength = 0

    End Sub

    ''' <summary>
    ''' Resets the Pacific hinge, pivot and flag defaults in the shared module, then loads and
    ''' reports the customer's Pacific XML. Any exception from the database read, the XML load or a
    ''' comparison is caught, and the "not set" message is appended to whatever report text was
    ''' already written.
    ''' </summary>
    Private Sub loadPacificDefaults()
        'Defaults must be set to system values in order to properly compare to current defaults
        mPacificSaveLoad.custDefaultHinge = defaultHinges.hngHDSP
        mPacificSaveLoad.custDefaultPivot = defaultHinges.pivHD
        mPacificSaveLoad.custDefaultHDMM = False
        mPacificSaveLoad.custDefaultMiter90 = False
        mPacificSaveLoad.custDefaultMountOverride = False

        ' Starts the report empty, because both the file loader and the catch block append to
        ' txtList.
        txtList.Text = ""
        ' The temp file is named after the customer, so each rebuild for the same customer writes
        ' to the same path.
        Dim defaultFile As String = tmpPath & Cust & ".xml"

        Try 'Capture xml defaults for cust/group ID from DB
            mDataSQL.dbReadCustomerDefault(Cust, "pacific", defaultFile, False)
            loadPacificDefaults(defaultFile)
        Catch ex As Exception
            'xml defaults not found
            txtList.Text = txtList.Text & "Pacific Defaults not set!"
        End Try

    End Sub

    ''' <summary>
    ''' Loads the XML file, checks that it is a Pacific configuration, then writes section headings
    ''' and one comparison per setting. The order of the calls sets the order of the report lines.
    ''' Each call passes the tag, the system default, and the value currently held by the program,
    ''' plus an enum name where the stored value is an enum.
    ''' </summary>
    Private Sub loadPacificDefaults(ByVal file As String)
        Dim xmlDoc As New XmlDocument
        Dim xNode As XmlNode
        Dim xmlGroup As String = ""
        Dim tmp As String
        Dim st As String

        ' With no resolver, XmlDocument does not fetch external DTDs or entities while loading the
        ' file.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(file)
        xNode = xmlDoc

        'Verify correct configuration
        tmp = readNode(xNode, "Configuration", "")
        ' A file saved for another series is rejected with a message box. The method then returns
        ' with txtList still empty, because the caller cleared it.
        If tmp <> "Pacific" Then
            MsgBox("Configuration: " & tmp & vbNewLine & _
                    "Invalid Configuration Type for this Series", MsgBoxStyle.Information, "Configuration Load")
            Exit Sub
        End If

        txtList.Text = txtList.Text & String.Format("Pacific Defaults {0}", vbNewLine)
        txtList.Text = txtList.Text & String.Format("{0}Primary Options:{1}", vbNewLine, vbNewLine)

        ' Boolean and numeric arguments reach compareAndShow's String parameters through VB's
        ' implicit conversion, so False becomes "False" and 1 becomes "1" before comparison.
        compareAndShow(xNode, "optNORREVO", False, optNORREVO)
        compareAndShow(xNode, "optOptionTop", "To Header", optOptionTop)
        compareAndShow(xNode, "optOptionGL", "3/8 Unit", optOptionGL)
        compareAndShow(xNode, "optHingePivot", "Hinge", optHingePivot)
        ' The numbers 1 and 17 are passed as the system defaults and then turned into
        ' defaultHinges member names in compareAndShow. The current values come from the fields
        ' that loadPacificDefaults just reset.
        compareAndShow(xNode, "custDefaultHinge", 1, custDefaultHinge, "defaultHinges")
        compareAndShow(xNode, "custDefaultPivot", 17, custDefaultPivot, "defaultHinges")
        compareAndShow(xNode, "custDefaultHDMM", False, custDefaultHDMM)
        compareAndShow(xNode, "custDefaultMiter90", False, custDefaultMiter90)
        compareAndShow(xNode, "custDefaultMountOverride", False, custDefaultMountOverride)

        compareAndShow(xNode, "optPanelInstallB", "Hi Channel", optPanelInstallB)
        compareAndShow(xNode, "optPanelInstallW", "Hi Channel", optPanelInstallW)

        compareAndShow(xNode, "optHandle", 0, optHandle, "DrHandle")
        compareAndShow(xNode, "optHandlePosition", 0, optHandlePosition, "HandlePositions")
        compareAndShow(xNode, "optHandleEdge", "3", optHandleEdge)
        compareAndShow(xNode, "optHandleBottom", "36", optHandleBottom)
        compareAndShow(xNode, "optHandleHole", "7/16", optHandleHole)

        txtList.Text = txtList.Text & String.Format("{0}Extra Options:{1}", vbNewLine, vbNewLine)
        compareAndShow(xNode, "optCompressClip", False, optCompressClip)
        compareAndShow(xNode, "optCustHinge", False, optCustHinge)
        compareAndShow(xNode, "optCustChannel", False, optCustChannel)
        compareAndShow(xNode, "optGTW", 0, mPacific.optGTW, "GTWOptions")
        compareAndShow(xNode, "optGTG180", 1, optGTG180, "GTG180Options")
        compareAndShow(xNode, "optSettingBlock", 0, optSettingBlock, "settingBlocks")
        compareAndShow(xNode, "optGlazedKD", "Complete Unit", optGlazedKD)
        compareAndShow(xNode, "optHingeSeal", 0, optHingeSeal, "sealOpt")
        compareAndShow(xNode, "optDoorStriker", 0, optDoorStriker, "sealOpt")
        compareAndShow(xNode, "optDoorSweep", "Include Sweep", optDoorSweep)
        compareAndShow(xNode, "optDoorDam", "No Door Dam", optDoorDam)
        compareAndShow(xNode, "HeaderFab", 1, HeaderFab, "hdrFab")
        compareAndShow(xNode, "ChannelFab", 0, ChannelFab, "chanFab")
        ' The system default here is already a member name ("UF"). Enum.Parse accepts names as
        ' well as numbers, so it normalises to the same text either way.
        compareAndShow(xNode, "GTW_Standard", mPacific.GTWFabOptions.UF.ToString, GTW_Standard, "GTWFabOptions")
        compareAndShow(xNode, "GTW_Offset", 2, GTW_Offset, "GTWFabOptions")

        txtList.Text = txtList.Text & String.Format("{0}Clamp positions:{1}", vbNewLine, vbNewLine)
        compareAndShow(xNode, "HngEdgeTop", 8, HngEdgeTop)
        compareAndShow(xNode, "HngEdgeBtm", 8, HngEdgeBtm)
        compareAndShow(xNode, "vClampEdge", 8, vClampEdge)
        compareAndShow(xNode, "twoWallOneBtm", True, twoWallOneBtm)
        compareAndShow(xNode, "twoWallTwoBtm", False, twoWallTwoBtm)
        compareAndShow(xNode, "AutoClamps", True, AutoClamps)
        compareAndShow(xNode, "hClampMin0", "3", hClampMin0)
        compareAndShow(xNode, "hClampMin1", "10", hClampMin1)
        compareAndShow(xNode, "hClampMin2", "24", hClampMin2)
        compareAndShow(xNode, "hClampMin3", "30", hClampMin3)
        compareAndShow(xNode, "hClampEdge1", "3", hClampEdge1)
        compareAndShow(xNode, "hClampEdge2", "4", hClampEdge2)
        compareAndShow(xNode, "hClampEdge3", "6", hClampEdge3)

        txtList.Text = txtList.Text & String.Format("{0}Deductions:{1}", vbNewLine, vbNewLine)
        compareAndShow(xNode, "minOutage", "1/8", minOutage)
        compareAndShow(xNode, "dedFB", "1/4", dedFB)
        compareAndShow(xNode, "dedSB", "3/16", dedSB)
        compareAndShow(xNode, "dedOB", "3/16", dedOB)
        compareAndShow(xNode, "dedPV", "3/16", dedPV)
        compareAndShow(xNode, "dedBtm", "3/8", dedBtm)
        compareAndShow(xNode, "dedBtmP", "7/16", dedBtmP)
        compareAndShow(xNode, "dedStr", "3/16", dedStr)
        compareAndShow(xNode, "dedFrn", "1/8", dedFrn)
        compareAndShow(xNode, "dedTop", "3/16", dedTop)
        compareAndShow(xNode, "dedHS", "0", dedHS)
        compareAndShow(xNode, "dedSL", "0", dedSL)
        compareAndShow(xNode, "dedSW", "1/16", dedSW)
        compareAndShow(xNode, "dedDD", "1/4", dedDD)
        compareAndShow(xNode, "dedWCL", "1/16", dedWCL)
        compareAndShow(xNode, "dedWCP", "1/8", dedWCP)
        compareAndShow(xNode, "dedWHI", "5/16", dedWHI)
        compareAndShow(xNode, "dedWLO", "3/16", dedWLO)
        compareAndShow(xNode, "dedWNO", "1/16", dedWNO)
        compareAndShow(xNode, "dedWHD", "1/8", dedWHD)
        compareAndShow(xNode, "dedWTall", "1/2", dedWTall)
        compareAndShow(xNode, "dedBCL", "1/16", dedBCL)
        compareAndShow(xNode, "dedBCP", "1/8", dedBCP)
        compareAndShow(xNode, "dedBHI", "5/16", dedBHI)
        compareAndShow(xNode, "dedBLO", "3/16", dedBLO)
        compareAndShow(xNode, "dedBNO", "1/16", dedBNO)
        compareAndShow(xNode, "dedBTall", "5/16", dedBTall)
        compareAndShow(xNode, "dedTCL", "1/16", dedTCL)
        compareAndShow(xNode, "dedTCP", "1/8", dedTCP)
        compareAndShow(xNode, "dedTHI", "5/16", dedTHI)

        txtList.Text = txtList.Text & String.Format("{0}Hinge Fab Details:{1}", vbNewLine, vbNewLine)
        ' Cutout detail defaults come from stdCutoutDetails indexed by cutoutDetails. They are
        ' plain strings, so they are compared as text with no enum mapping.
        compareAndShow(xNode, "A_HD_SQ_DEEP", stdCutoutDetails(cutoutDetails.A_HD_SQ_DEEP), A_HD_SQ_DEEP)
        compareAndShow(xNode, "B_HD_MM", stdCutoutDetails(cutoutDetails.B_HD_MM), B_HD_MM)
        compareAndShow(xNode, "C_SD_MM_CRL", stdCutoutDetails(cutoutDetails.C_SD_MM_CRL), C_SD_MM_CRL)
        compareAndShow(xNode, "D_SD_MM", stdCutoutDetails(cutoutDetails.D_SD_MM), D_SD_MM)
        compareAndShow(xNode, "E_SD_PV", stdCutoutDetails(cutoutDetails.E_SD_PV), E_SD_PV)
        compareAndShow(xNode, "H_HD_PV", stdCutoutDetails(cutoutDetails.H_HD_PV), H_HD_PV)
        compareAndShow(xNode, "K_SD_MM_DEEP", stdCutoutDetails(cutoutDetails.K_SD_MM_DEEP), K_SD_MM_DEEP)
        compareAndShow(xNode, "M_HD_SQ", stdCutoutDetails(cutoutDetails.M_HD_SQ), M_HD_SQ)
        compareAndShow(xNode, "R_HD_MM_DEEP", stdCutoutDetails(cutoutDetails.R_HD_MM_DEEP), R_HD_MM_DEEP)
        ' The XML tag is B_HD_2H90, while the default and current value come from the B_HD_MM90
        ' entries. The report shows the tag name.
        compareAndShow(xNode, "B_HD_2H90", stdCutoutDetails(cutoutDetails.B_HD_MM90), B_HD_MM90)
        compareAndShow(xNode, "D_SD_2H90", stdCutoutDetails(cutoutDetails.D_SD_MM90), D_SD_MM90)

        txtList.Text = txtList.Text & String.Format("{0}Clamp Fab Details:{1}", vbNewLine, vbNewLine)
        compareAndShow(xNode, "GTW_U", stdCutoutDetails(cutoutDetails.GTW_U), GTW_U)
        compareAndShow(xNode, "GTW_V", stdCutoutDetails(cutoutDetails.GTW_V), GTW_V)
        compareAndShow(xNode, "GTW_O", stdCutoutDetails(cutoutDetails.GTW_O), GTW_O)
        compareAndShow(xNode, "GTW_1O", stdCutoutDetails(cutoutDetails.GTW_1O), GTW_1O)
        compareAndShow(xNode, "GTW_2O", stdCutoutDetails(cutoutDetails.GTW_2O), GTW_2O)
        ' This entry's current value is read through getCutoutDetails instead of a named field.
        compareAndShow(xNode, "GTW_2O_HD", stdCutoutDetails(cutoutDetails.GTW_2O_HD), getCutoutDetails(cutoutDetails.GTW_2O_HD))
        compareAndShow(xNode, "GTG_135_M", stdCutoutDetails(cutoutDetails.GTG_135_M), GTG_135_M)
        compareAndShow(xNode, "GTG_90_M", stdCutoutDetails(cutoutDetails.GTG_90_M), GTG_90_M)
        compareAndShow(xNode, "GTG_90_FACE", stdCutoutDetails(cutoutDetails.GTG_90_FACE), GTG_90_FACE)
        compareAndShow(xNode, "GTG_90_RTN", stdCutoutDetails(cutoutDetails.GTG_90_RTN), GTG_90_RTN)
        compareAndShow(xNode, "GTG_180", stdCutoutDetails(cutoutDetails.GTG_180_Oper), GTG_180)
        compareAndShow(xNode, "GTG_180F", stdCutoutDetails(cutoutDetails.GTG_180_Fixed), GTG_180F)

    End Sub

    ''' <summary>
    ''' Same flow as the Pacific loader but for the "direct" record. It does not reset the shared
    ''' custDefault values first.
    ''' </summary>
    Private Sub loadDirectDefaults()
        txtList.Text = ""

        Dim defaultFile As String = tmpPath & Cust & ".xml"

        Try 'Capture xml defaults for cust/group ID from DB
            ' A missing record or any failure inside the file loader lands in the catch block,
            ' which appends the "not set" message.
            mDataSQL.dbReadCustomerDefault(Cust, "direct", defaultFile, False)
            loadDirectDefaults(defaultFile)
        Catch ex As Exception
            'xml defaults not found
            txtList.Text = txtList.Text & "Direct Order Defaults not set!"
        End Try


    End Sub
    ''' <summary>
    ''' Validates that the file's Configuration is "Direct", then reports a short primary list plus
    ''' the hinge and clamp fabrication details. It includes HNG_1O and HNG_2O, which the Pacific
    ''' report does not list.
    ''' </summary>
    Private Sub loadDirectDefaults(ByVal file As String)
        Dim xmlDoc As New XmlDocument
        Dim xNode As XmlNode
        Dim xmlGroup As String = ""
        Dim tmp As String
        Dim st As String

        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(file)
        xNode = xmlDoc

        'Verify correct configuration
        tmp = readNode(xNode, "Configuration", "")
        ' A mismatched configuration shows a message box and returns, leaving the report empty.
        If tmp <> "Direct" Then
            MsgBox("Configuration: " & tmp & vbNewLine & _
                    "Invalid Configuration Type for this Series", MsgBoxStyle.Information, "Configuration Load")
            Exit Sub
        End If

        txtList.Text = txtList.Text & String.Format("Direct Order Defaults {0}", vbNewLine)
        txtList.Text = txtList.Text & String.Format("{0}Primary Options:{1}", vbNewLine, vbNewLine)

        ' Only these two primary options are compared for Direct orders.
        compareAndShow(xNode, "optNORREVO", False, optNORREVO)
        compareAndShow(xNode, "GTW_Standard", mPacific.GTWFabOptions.UF.ToString, GTW_Standard, "GTWFabOptions")

        txtList.Text = txtList.Text & String.Format("{0}Hinge Fab Details:{1}", vbNewLine, vbNewLine)
        ' In this list the second argument is the named field and the third is the
        ' stdCutoutDetails entry. compareAndShow reports against the second argument as the system
        ' default.
        compareAndShow(xNode, "A_HD_SQ_DEEP", A_HD_SQ_DEEP, stdCutoutDetails(cutoutDetails.A_HD_SQ_DEEP))
        compareAndShow(xNode, "B_HD_MM", B_HD_MM, stdCutoutDetails(cutoutDetails.B_HD_MM))
        compareAndShow(xNode, "C_SD_MM_CRL", C_SD_MM_CRL, stdCutoutDetails(cutoutDetails.C_SD_MM_CRL))
        compareAndShow(xNode, "D_SD_MM", D_SD_MM, stdCutoutDetails(cutoutDetails.D_SD_MM))
        compareAndShow(xNode, "E_SD_PV", E_SD_PV, stdCutoutDetails(cutoutDetails.E_SD_PV))
        compareAndShow(xNode, "H_HD_PV", H_HD_PV, stdCutoutDetails(cutoutDetails.H_HD_PV))
        compareAndShow(xNode, "K_SD_MM_DEEP", K_SD_MM_DEEP, stdCutoutDetails(cutoutDetails.K_SD_MM_DEEP))
        compareAndShow(xNode, "M_HD_SQ", M_HD_SQ, stdCutoutDetails(cutoutDetails.M_HD_SQ))
        compareAndShow(xNode, "R_HD_MM_DEEP", R_HD_MM_DEEP, stdCutoutDetails(cutoutDetails.R_HD_MM_DEEP))
        compareAndShow(xNode, "B_HD_2H90", B_HD_MM90, stdCutoutDetails(cutoutDetails.B_HD_MM90))
        compareAndShow(xNode, "D_SD_2H90", D_SD_MM90, stdCutoutDetails(cutoutDetails.D_SD_MM90))

        txtList.Text = txtList.Text & String.Format("{0}Clamp Fab Details:{1}", vbNewLine, vbNewLine)
        compareAndShow(xNode, "GTW_U", GTW_U, stdCutoutDetails(cutoutDetails.GTW_U))
        compareAndShow(xNode, "GTW_V", GTW_V, stdCutoutDetails(cutoutDetails.GTW_V))
        compareAndShow(xNode, "GTW_O", GTW_O, stdCutoutDetails(cutoutDetails.GTW_O))
        compareAndShow(xNode, "GTW_1O", GTW_1O, stdCutoutDetails(cutoutDetails.GTW_1O))
        compareAndShow(xNode, "GTW_2O", GTW_2O, stdCutoutDetails(cutoutDetails.GTW_2O))
        compareAndShow(xNode, "GTW_2O_HD", getCutoutDetails(cutoutDetails.GTW_2O_HD), stdCutoutDetails(cutoutDetails.GTW_2O_HD))
        compareAndShow(xNode, "GTG_135_M", GTG_135_M, stdCutoutDetails(cutoutDetails.GTG_135_M))
        compareAndShow(xNode, "GTG_90_M", GTG_90_M, stdCutoutDetails(cutoutDetails.GTG_90_M))
        compareAndShow(xNode, "GTG_90_FACE", GTG_90_FACE, stdCutoutDetails(cutoutDetails.GTG_90_FACE))
        compareAndShow(xNode, "GTG_90_RTN", GTG_90_RTN, stdCutoutDetails(cutoutDetails.GTG_90_RTN))
        compareAndShow(xNode, "GTG_180", GTG_180, stdCutoutDetails(cutoutDetails.GTG_180_Oper))
        ' The hinge cutout values are read through getCutoutDetails, and the defaults come from
        ' stdCutoutDetails.
        compareAndShow(xNode, "HNG_1O", getCutoutDetails(cutoutDetails.HNG_1O), stdCutoutDetails(cutoutDetails.HNG_1O))
        compareAndShow(xNode, "HNG_2O", getCutoutDetails(cutoutDetails.HNG_2O), stdCutoutDetails(cutoutDetails.HNG_2O))

    End Sub

    ''' <summary>
    ''' Compares one XML setting with the system default and the current value, then appends at most
    ''' one line to txtList. All three values are compared as text, so equal amounts written
    ''' differently, such as "0.25" and "1/4", count as different.
    ''' </summary>
    Private Sub compareAndShow(ByVal Xml As XmlNode, ByVal tag As String, ByVal sysDef As String, ByVal curVal As String, Optional ByVal enm As String = "")
        ' readNode receives sysDef as its third argument, just as "" is passed when the
        ' Configuration node is read.
        Dim tmp As String = readNode(Xml, tag, sysDef)

        ' When an enum name is given, all three strings are parsed into that enum and turned back
        ' into member names, so a stored "0" and a default of "0" compare as the same name.
        If enm <> "" Then
            'enum changes text from 0 to default
            If enm = "GTWFabOptions" Then
                ' Enum.Parse accepts a member name or a number. An unknown name or an empty string
                ' throws, and the exception reaches the loader's catch block. A number with no
                ' matching member is returned as that number.
                tmp = System.Enum.Parse(GetType(mPacific.GTWFabOptions), tmp).ToString
                sysDef = System.Enum.Parse(GetType(mPacific.GTWFabOptions), sysDef).ToString
                curVal = System.Enum.Parse(GetType(mPacific.GTWFabOptions), curVal).ToString
            ElseIf enm = "defaultHinges" Then
                ' For example, sysDef "17" becomes the name of the defaultHinges member whose
                ' value is 17, so the report shows names instead of codes.
                tmp = System.Enum.Parse(GetType(mPacificSaveLoad.defaultHinges), tmp).ToString
                sysDef = System.Enum.Parse(GetType(mPacificSaveLoad.defaultHinges), sysDef).ToString
                curVal = System.Enum.Parse(GetType(mPacificSaveLoad.defaultHinges), curVal).ToString
            ElseIf enm = "DrHandle" Then
                tmp = System.Enum.Parse(GetType(mPacific.DrHandle), tmp).ToString
                sysDef = System.Enum.Parse(GetType(mPacific.DrHandle), sysDef).ToString
                curVal = System.Enum.Parse(GetType(mPacific.DrHandle), curVal).ToString
            ElseIf enm = "HandlePositions" Then
                tmp = System.Enum.Parse(GetType(mPacific.HandlePositions), tmp).ToString
                sysDef = System.Enum.Parse(GetType(mPacific.HandlePositions), sysDef).ToString
                curVal = System.Enum.Parse(GetType(mPacific.HandlePositions), curVal).ToString
            ElseIf enm = "GTWOptions" Then
                tmp = System.Enum.Parse(GetType(mPacific.GTWOptions), tmp).ToString
                sysDef = System.Enum.Parse(GetType(mPacific.GTWOptions), sysDef).ToString
                curVal = System.Enum.Parse(GetType(mPacific.GTWOptions), curVal).ToString
            ElseIf enm = "GTG180Options" Then
                tmp = System.Enum.Parse(GetType(mPacific.GTG180Options), tmp).ToString
                sysDef = System.Enum.Parse(GetType(mPacific.GTG180Options), sysDef).ToString
                curVal = System.Enum.Parse(GetType(mPacific.GTG180Options), curVal).ToString
            ElseIf enm = "settingBlocks" Then
                tmp = System.Enum.Parse(GetType(mPacific.settingBlocks), tmp).ToString
                sysDef = System.Enum.Parse(GetType(mPacific.settingBlocks), sysDef).ToString
                curVal = System.Enum.Parse(GetType(mPacific.settingBlocks), curVal).ToString
            ElseIf enm = "sealOpt" Then
                tmp = System.Enum.Parse(GetType(mPacific.sealOpt), tmp).ToString
                sysDef = System.Enum.Parse(GetType(mPacific.sealOpt), sysDef).ToString
                curVal = System.Enum.Parse(GetType(mPacific.sealOpt), curVal).ToString
            ElseIf enm = "hdrFab" Then
                tmp = System.Enum.Parse(GetType(mPacific.hdrFab), tmp).ToString
                sysDef = System.Enum.Parse(GetType(mPacific.hdrFab), sysDef).ToString
                curVal = System.Enum.Parse(GetType(mPacific.hdrFab), curVal).ToString
            ElseIf enm = "chanFab" Then
                tmp = System.Enum.Parse(GetType(mPacific.chanFab), tmp).ToString
                sysDef = System.Enum.Parse(GetType(mPacific.chanFab), sysDef).ToString
                curVal = System.Enum.Parse(GetType(mPacific.chanFab), curVal).ToString
            End If
        End If


        ' A setting that matches both the system default and the current value is listed only when
        ' ckShow is ticked. A setting that matches the system default but not the current value is
        ' never listed.
        If tmp = sysDef And tmp = curVal And ckShow.Checked Then
            txtList.Text = txtList.Text & String.Format("{0}: {1}{2}", tag, tmp, vbNewLine)
        End If
        ' Any stored value that differs from the system default is always listed, whatever the
        ' checkbox says. For example, dedFB stored as "3/8" against "1/4" adds the line "dedFB:
        ' 3/8   /   System Default: 1/4".
        If tmp <> sysDef Then
            txtList.Text = txtList.Text & String.Format("{0}: {1}   /   System Default: {2}{3}", tag, tmp, sysDef, vbNewLine)
        End If
    End Sub
End Class
