Imports System.Xml
''' <summary>
''' The Car-Hybrid series: Caribbean doors with Atl-Hybrid panels. It keeps its options in
''' mPacific, mAtlantic and mCaribbean; this module resets, saves and opens them.
''' </summary>
Module mCarHybrid
    ''' <summary>
    ''' Returns the modules and camera to a blank Car-Hybrid state. Form controls are not touched
    ''' here.
    ''' </summary>
    Public Sub CarHybridReset()
        CarSeriesReset("Car-Hybrid")
        optOptionTop = ""
        optPanelInstallB = ""
        optPanelInstallW = ""
        optCompressClip = False
        optGTW = mPacific.GTWOptions.Standard
        optSettingBlock = mPacific.settingBlocks.oneEighth
        overrideMounting = False
    End Sub
#Region "Save File"
    Public Sub saveCarHybrid()
        Dim theFile As String = CarFileDialog(New SaveFileDialog, "Save EDI File")
        If theFile <> "" Then CarHybridConfigSave(theFile)
    End Sub
    ''' <summary>
    ''' Writes the configuration under a CarHybridConfig root; CarHybridConfigOpen reads it back by
    ''' the same names. Panels use the Pacific panel layout.
    ''' </summary>
    Public Sub CarHybridConfigSave(ByVal File As String)
        Dim xml As New XmlDocument
        xml.LoadXml("<CarHybridConfig/>")
        Dim root As XmlNode = xml.SelectSingleNode("//CarHybridConfig")
        Dim f As frmCarHybrid = frmCarHybrid

        addCarHeader(xml, root, "Car-Hybrid")
        addElement(xml, root, "optCompressClip", optCompressClip)
        addElement(xml, root, "optGTW", CInt(optGTW))
        addElement(xml, root, "optSettingBlock", CInt(optSettingBlock))
        addElement(xml, root, "txtMultiplier", f.txtMultiplier.Text)
        addElement(xml, root, "project", f.ckFabDoor.Checked)
        addElement(xml, root, "cmbColor", f.cmbColor.SelectedItem)
        addElement(xml, root, "cmbGlass", f.cmbGlass.SelectedItem)
        addElement(xml, root, "cmbDoor", f.cmbDoor.SelectedIndex)
        addElement(xml, root, "cmbCurb", f.cmbCurb.SelectedIndex)
        addElement(xml, root, "cmbOptionTop", f.cmbOptionTop.SelectedIndex)
        addElement(xml, root, "cmbOptionGL", f.cmbOptionGL.Text)
        addElement(xml, root, "cmbPanelInstallB", f.cmbPanelInstallB.SelectedItem)
        addElement(xml, root, "cmbPanelInstallW", f.cmbPanelInstallW.SelectedItem)
        addElement(xml, root, "cmbFace", f.cmbFace.SelectedIndex)
        addElement(xml, root, "cmbHandle", f.cmbHandle.SelectedIndex)
        addElement(xml, root, "ck3Hinge", f.ck3Hinge.Checked)
        addElement(xml, root, "ckTwoPoints", f.ckTwoPoints.Checked)
        addElement(xml, root, "ckHandleLeft", f.ckHandleLeft.Checked)
        addElement(xml, root, "txtDW", f.txtDW.Text)
        addElement(xml, root, "txtDH", f.txtDH.Text)
        addElement(xml, root, "txtUH", f.txtUH.Text)
        addElement(xml, root, "txtTotal", f.txtTotal.Text)
        addElement(xml, root, "lblLev", f.lblLev.Text)
        addElement(xml, root, "lblLW", f.lblLW.Text)
        addElement(xml, root, "lblRW", f.lblRW.Text)
        addElement(xml, root, "lblPlumbDistL", f.lblPlumbDistL.Text)
        addElement(xml, root, "lblPlumbDistR", f.lblPlumbDistR.Text)
        addElement(xml, root, "txtPS", f.txtPS.Text)
        addElement(xml, root, "txtPE", f.txtPE.Text)
        addElement(xml, root, "txtTB", f.txtTB.Text)
        addElement(xml, root, "txtPB", f.txtPB.Text)
        addElement(xml, root, "cmbHole", f.cmbHole.Text)

        addPanels(xml, root, "Left", LeftPanel)
        addPanels(xml, root, "Right", RightPanel)
        xml.Save(File)
    End Sub
#End Region
#Region "Open File"
    Public Sub openCarHybrid()
        Dim theFile As String = CarFileDialog(New OpenFileDialog, "Open EDI File")
        If theFile <> "" Then CarHybridConfigOpen(theFile)
    End Sub
    ''' <summary>
    ''' Reads a file written by CarHybridConfigSave. A file of another series is refused and the
    ''' current configuration is kept.
    ''' </summary>
    Public Sub CarHybridConfigOpen(ByVal file As String)
        Dim x As XmlNode = readCarHeader(file, "Car-Hybrid")
        If x Is Nothing Then Exit Sub
        Dim f As frmCarHybrid = frmCarHybrid

        optCompressClip = readNode(x, "optCompressClip", "False")
        optGTW = CInt(readNode(x, "optGTW", "0"))
        optSettingBlock = CInt(readNode(x, "optSettingBlock", "0"))
        f.txtMultiplier.Text = readNode(x, "txtMultiplier", "1")
        f.ckFabDoor.Checked = readNode(x, "project", "False")
        f.ckNORREVO.Checked = optNORREVO
        f.cmbColor.SelectedItem = readNode(x, "cmbColor")
        f.cmbGlass.SelectedItem = readNode(x, "cmbGlass")
        f.cmbDoor.SelectedIndex = CInt(readNode(x, "cmbDoor", "-1"))
        f.cmbCurb.SelectedIndex = CInt(readNode(x, "cmbCurb", "-1"))
        f.cmbOptionTop.SelectedIndex = CInt(readNode(x, "cmbOptionTop", "-1"))
        f.cmbOptionGL.Text = readNode(x, "cmbOptionGL", optOptionGL)
        f.cmbPanelInstallB.SelectedItem = readNode(x, "cmbPanelInstallB")
        f.cmbPanelInstallW.SelectedItem = readNode(x, "cmbPanelInstallW")
        f.cmbFace.SelectedIndex = CInt(readNode(x, "cmbFace", "-1"))
        f.cmbHandle.SelectedIndex = CInt(readNode(x, "cmbHandle", "-1"))
        f.ck3Hinge.Checked = readNode(x, "ck3Hinge", "False")
        f.ckTwoPoints.Checked = readNode(x, "ckTwoPoints", "False")
        f.ckHandleLeft.Checked = readNode(x, "ckHandleLeft", "False")
        f.txtDW.Text = readNode(x, "txtDW")
        f.txtDH.Text = readNode(x, "txtDH")
        f.txtUH.Text = readNode(x, "txtUH")
        f.txtTotal.Text = readNode(x, "txtTotal", "0")
        f.lblLev.Text = readNode(x, "lblLev", "Level")
        f.lblLW.Text = readNode(x, "lblLW", "Plumb")
        f.lblRW.Text = readNode(x, "lblRW", "Plumb")
        f.lblPlumbDistL.Text = readNode(x, "lblPlumbDistL", "0")
        f.lblPlumbDistR.Text = readNode(x, "lblPlumbDistR", "0")
        ' Set after cmbHandle, whose change handler fills them with the handle's standard sizes.
        f.txtPS.Text = readNode(x, "txtPS")
        f.txtPE.Text = readNode(x, "txtPE")
        f.txtTB.Text = readNode(x, "txtTB")
        f.txtPB.Text = readNode(x, "txtPB")
        f.cmbHole.Text = readNode(x, "cmbHole", "7/16")

        readPanels(x, "Left", LeftPanel)
        readPanels(x, "Right", RightPanel)

        Loading = False
        f.setPanels()
        f.Display()
    End Sub
#End Region
End Module
Partial Module mCarHybridGlassCalc
    ''' <summary>
    ''' Reads the miters and runs the side deducts for a Car-Hybrid panel lite, then fills the
    ''' values every side lite takes; the caller adds the notch and taper values after.
    ''' </summary>
    Private Sub SetLeftPanelCommon(pnl As Object, d As m3dPanel.PanelDims)
        ReadLeftMiters(d)
        ApplyLeftDeducts(d)
        SetSidePanel(pnl, d, mShowerUnit.edgeWork.Polished, thisHingeLoc(d), gWidth, gHeight, glevel1)
        pnl.MiterL = lMiter
        pnl.MiterR = rMiter
    End Sub
    Private Sub SetRightPanelCommon(pnl As Object, d As m3dPanel.PanelDims)
        ReadRightMiters(d)
        ApplyRightDeducts(d)
        SetSidePanel(pnl, d, mShowerUnit.edgeWork.Polished, thisHingeLoc(d), gWidth, gHeight, glevel1)
        pnl.MiterL = lMiter
        pnl.MiterR = rMiter
    End Sub
End Module
