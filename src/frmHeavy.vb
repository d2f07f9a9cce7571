Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHeavy
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuDefaultReset As ToolStripMenuItem
    Friend WithEvents lblIsStock As Label
    Friend WithEvents lblPrice As Label
    Friend WithEvents Status1 As StatusStrip
    Friend WithEvents ssSerial As ToolStripStatusLabel
    Friend WithEvents ssStatus As ToolStripStatusLabel
    Friend WithEvents ssName As ToolStripStatusLabel
    Friend WithEvents ssRole As ToolStripStatusLabel
    Friend WithEvents ssEmail As ToolStripStatusLabel
    Friend WithEvents ssLocation As ToolStripStatusLabel
    Friend WithEvents ssAccount As ToolStripStatusLabel
    Friend WithEvents mnuSubmit As ToolStripMenuItem
    Friend WithEvents pnlInfo As Panel
    Friend WithEvents btnLoad As Button
    Friend WithEvents btnProd As Button
    Friend WithEvents btnGlass As Button
    Friend WithEvents btnLabel As Button
    Friend WithEvents btnCust As Button
    Friend WithEvents btnComb As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents btnMailDXF As Button
    Friend WithEvents txt3rd As DimensionBox
    Friend WithEvents btnMComplete As Button
    Friend WithEvents btnMailLogistics As Button

    ''' <summary>
    ''' Class-level Dim fields are Private and start at their type defaults: False, an empty Point,
    ''' zero, or Nothing for Image, String, Label and Resizer.
    ''' </summary>
    Dim frmLoaded As Boolean

    Dim mouseD As Point
    Dim wheelP As Integer
    Dim counter As Integer

    Dim hoverimage As Image

    ''' <summary>
    ''' Starts as Nothing, so calling instance methods on it throws until it is first assigned.
    ''' </summary>
    Dim oldHeight As String

    ''' <summary>
    ''' Not declared WithEvents, so Handles clauses cannot bind to it; any event wiring for it has
    ''' to use AddHandler and RemoveHandler.
    ''' </summary>
    Dim PanelDelete As Label

    ''' <summary>
    ''' Public, so code outside this form can read and set it; it starts False.
    ''' </summary>
    Public OK_toMaintain As Boolean

    Dim rs As Resizer

    Private Sub frmHeavy_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Dev Then Me.BackColor = DevColor
        frmLoaded = True
        OK_toMaintain = True
        ssName.Text = MyUser(3)
        ssRole.Text = Role_toString(MyUser(4))
        ssEmail.Text = MyUser(6)
        ssLocation.Text = MyUser(5)
        ssSerial.Text = SerialNum
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        Display()
    End Sub

    Sub Display()
        If frmLoaded = False Or Loading Then Exit Sub
        optHDColor = cmbColor.SelectedItem
        optGLColor = cmbGlass.SelectedItem
        optOptionGL = cmbOptionGL.SelectedItem
        optPanelInstallB = cmbPanelInstallB.SelectedItem
        optPanelInstallW = cmbPanelInstallW.SelectedItem
        ActivePanelDisplay()
        draw3d()
        liveFeedback()
    End Sub

    Private Sub draw3d()
        With m3dPanel.Camera
            .PictureBoxName = PB1.Name
            .Bmp = New Bitmap(PB1.Width, PB1.Height, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
            .GBuf = Graphics.FromImage(.Bmp)
            .Hdl = PB1.CreateGraphics
            .FOV = 500
            If .Z = 0 Then .Z = .FOV * 9
            .cWidth = PB1.Width
            .cHeight = PB1.Height
        End With
        m3dShower.Draw(m3dPanel.Shower)
        PB1.Image = m3dPanel.Camera.Bmp
    End Sub

    Private Function hasErrors(Optional silent As Boolean = False) As Boolean
        ' The help box lists the errors under an "ERROR" heading.
        If InStr(txtHelp.Text, "ERROR") Then
            If Not silent Then
                MsgBox("Check the help box for identified issues", MsgBoxStyle.Critical, "Correct Errors")
            End If
            Return True
        End If
        Return False
    End Function

    Private Sub Reset_Click(sender As Object, e As EventArgs) Handles Reset.Click
        m3dPanel.Camera.X = 0
        m3dPanel.Camera.Y = 0
        m3dPanel.Camera.rx = 0
        m3dPanel.Camera.ry = 0
        m3dPanel.Camera.rz = 0
        m3dPanel.Camera.Z = m3dPanel.Camera.FOV * 9
        draw3d()
    End Sub

    Private Sub btnAddPanel_Click(sender As Object, e As EventArgs) Handles btnAddLeftPanel.Click, btnAddRightPanel.Click
        Dim pnls() As m3dPanel.PanelDims = IIf(sender Is btnAddLeftPanel, LeftPanel, RightPanel)
        Dim loc As m3dPanel.iLoc = IIf(sender Is btnAddLeftPanel, m3dPanel.iLoc.iLeft, m3dPanel.iLoc.iRight)
        For x = 0 To UBound(pnls)
            If pnls(x) Is Nothing Then
                frmAddPanel.thisIndex = x
                frmAddPanel.thisLocation = loc
                frmAddPanel.thisTotal = txtTotal.Text
                frmAddPanel.thisDoorW = txtDW.Text
                frmAddPanel.thisDoorH = txtDH.Text
                frmAddPanel.thisUnitH = txtUH.Text
                frmAddPanel.thisLevB = lblLev.Text
                frmAddPanel.ShowDialog()
                If frmAddPanel.saved Then pnls(x) = frmAddPanel.thisPanel
                frmAddPanel.Dispose()
                Display()
                Exit Sub
            End If
        Next
        MsgBox(pnls.Length & " panels to one side of the door allowed", MsgBoxStyle.Critical, "Max Panels")
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click, mnuReset.Click
        If sender Is btnNew AndAlso MsgBox("Start a new configuration?", MsgBoxStyle.YesNo, "New") = MsgBoxResult.No Then Exit Sub
        HeavyReset()
        lblLev.Text = "Level"
        lblLW.Text = "Plumb"
        lblRW.Text = "Plumb"
        Display()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click, mnuSave.Click, mnuSaveAs.Click, mnuExport.Click
        If hasErrors() Then Exit Sub
        saveHeavy()
    End Sub

    Private Sub mnuImport_Click(sender As Object, e As EventArgs) Handles mnuImport.Click
        openHeavy()
        Display()
    End Sub

    Private Sub lblLev_Click(sender As Object, e As EventArgs) Handles lblLev.Click
        ' The tag gives the side and the direction the outage dialog asks for.
        With frmOutage
            .LR = _Left(sender.Tag, 1)
            .HV = _Right(sender.Tag, 1)
            .val = sender.Text
            .ShowDialog()
            sender.Text = .val
            .Dispose()
        End With
        Display()
    End Sub

    Private Sub ActivePanelDisplay()
        Dim ll() As Label = {lblL1, lblL2, lblL3}
        Dim rl() As Label = {lblR1, lblR2, lblR3}
        For i = 0 To 2
            ll(i).Visible = i <= UBound(LeftPanel) AndAlso LeftPanel(i) IsNot Nothing
            If ll(i).Visible Then ll(i).Text = LeftPanel(i).pName
            rl(i).Visible = i <= UBound(RightPanel) AndAlso RightPanel(i) IsNot Nothing
            If rl(i).Visible Then rl(i).Text = RightPanel(i).pName
        Next
    End Sub

    Private Sub labels_MouseDown(sender As Object, e As MouseEventArgs) Handles lblL1.MouseDown, lblL2.MouseDown, lblL3.MouseDown,
        lblR1.MouseDown, lblR2.MouseDown, lblR3.MouseDown
        ' Right click opens the popup for the panel under the label.
        If e.Button = MouseButtons.Right Then
            PanelDelete = sender
            Popup.Show(sender, e.Location)
        End If
    End Sub

    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        If MsgBox("Are you sure you want to delete " & PanelDelete.Text & "?" & vbCrLf &
                  "This will delete this and any panels after this one!", vbYesNo) = MsgBoxResult.Yes Then
            Dim P As Integer = dbl(_Right(PanelDelete.Tag, 1)) - 1
            Dim pnls() As m3dPanel.PanelDims = IIf(_Left(PanelDelete.Tag, 1) = "L", LeftPanel, RightPanel)
            For i = P To UBound(pnls)
                pnls(i) = Nothing
            Next
        End If
        Display()
    End Sub

    Private Sub mnuAddHardware_Click(sender As Object, e As EventArgs) Handles mnuAddHardware.Click
        Dim P As Integer = dbl(_Right(PanelDelete.Tag, 1)) - 1
        Dim pnls() As m3dPanel.PanelDims = IIf(_Left(PanelDelete.Tag, 1) = "L", LeftPanel, RightPanel)

        frmHardware.thisPanel = pnls(P)
        frmHardware.thisLocation = IIf(_Left(PanelDelete.Tag, 1) = "L", m3dPanel.iLoc.iLeft, m3dPanel.iLoc.iRight)
        If P > 0 Then frmHardware.prevPanel = pnls(P - 1)
        frmHardware.thisIndex = P
        frmHardware.ShowDialog()
        If frmHardware.saved Then
            pnls(P) = frmHardware.thisPanel
            If P > 0 Then pnls(P - 1) = frmHardware.prevPanel
        End If
        frmHardware.Dispose()
        Display()
    End Sub

    Private Sub mnuAttach_Click(sender As Object, e As EventArgs) Handles mnuAttach.Click
        frmAttach.OK_toMaintain = OK_toMaintain
        frmAttach.ShowDialog()
        frmAttach.Dispose()
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub

    Private Sub mnuCustomer_Click(sender As Object, e As EventArgs) Handles mnuCustomer.Click
        frmCustomer.cust = tCust2.Text
        frmCustomer.cloc = IIf(tLoc.Text = "", MyUser(5), tLoc.Text)
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()
        ' With no customer chosen the fields keep their values.
        If customer IsNot Nothing Then
            tCust1.Text = customer(0)
            tCust2.Text = dbCustomerName(customer(0))
            tLoc.Text = customer(3)
        End If
        Display()
    End Sub

    Private Sub mnuDeductions_Click(sender As Object, e As EventArgs) Handles mnuDeductions.Click
        frmDeductions.ShowDialog()
        frmDeductions.Dispose()
        Display()
    End Sub

    Private Sub mnuDefaultView_Click(sender As Object, e As EventArgs) Handles mnuDefaultView.Click
        frmDefaults.CustomerNumber = tCust1.Text
        frmDefaults.ShowDialog()
        frmDefaults.Dispose()
    End Sub

    Private Sub mnuSettings_Click(sender As Object, e As EventArgs) Handles mnuSettings.Click
        frmSettings.ShowDialog()
        frmSettings.Dispose()
        Display()
    End Sub

    Private Sub mnuOptions_Click(sender As Object, e As EventArgs) Handles mnuOptions.Click
        frmOptions.ShowDialog()
        frmOptions.Dispose()
        Display()
    End Sub

    Private Sub mnuViewGlass_Click(sender As Object, e As EventArgs) Handles mnuViewGlass.Click
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculateParts()
        frmGlassView.ShowDialog()
        frmGlassView.Dispose()
        Display()
    End Sub

    Private Sub mnuViewBom_Click(sender As Object, e As EventArgs) Handles mnuViewBom.Click
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculateParts()
        frmBomView.ShowDialog()
        frmBomView.Dispose()
        Display()
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Close()
    End Sub
End Class
