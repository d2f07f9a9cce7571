' Collects the user's confirmation of an order's fabrication, unit and hardware lists plus a
' NORREVO check before the configuration is marked validated. On load it takes the open shower
' configuration and its left and right door counts, then calls the three list loaders. Any list
' that loads empty has its checkbox ticked and locked, so it never blocks submission. Submit logs
' the scan and validates the serial number only when all four boxes are ticked and orderSummary is
' False; in summary mode it simply closes.
Partial Public Class frmOrderValidation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, Submit only closes the form, whatever the boxes show.
    ''' </summary>
    Public orderSummary As Boolean
    Friend WithEvents ckFab As CheckBox
    Friend WithEvents LVFab As ListView
    Friend WithEvents ckUnit As CheckBox
    Friend WithEvents LVUnit As ListView
    Friend WithEvents ckHardware As CheckBox
    Friend WithEvents LvHardware As ListView
    Friend WithEvents ckNORREVO As CheckBox
    Dim panelLoc As Integer

    Private Sub frmOrderValidation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The lists read the configuration that is open.
        ishower = m3dPanel.Shower
        ' UBound plus one gives the element count: an upper bound of 2 yields 3.
        LLength = UBound(m3dPanel.Shower.LeftOfDoor) + 1
        RLength = UBound(m3dPanel.Shower.RightOfDoor) + 1
        loadDetails()
    End Sub

    Private Sub Label1_DoubleClick(sender As Object, e As EventArgs) Handles Label1.DoubleClick
        Dim link As String = url & "Documents/Clamp_Cutouts.jpg"
        openLink(link)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        If ckHardware.Checked = True And ckFab.Checked = True And ckUnit.Checked = True And ckNORREVO.Checked = True And orderSummary = False Then
            logScan(CStr(SerialNum), "Order Validation", "Validation confirmed")
            dbvalidateConfig(CStr(SerialNum))
            Me.Close()
        ElseIf orderSummary = False Then
            MsgBox("Please check all four boxes to submit validation")
        Else
            Me.Close()
        End If
    End Sub

    Private Sub loadDetails()

        loadLVFab()
        loadLVUnit()
        LoadLVHardware()
        If LVFab.Items.Count <= 0 Then
            ckFab.Checked = True
            ckFab.Enabled = False
            LVFab.Enabled = False
        End If

        If LVUnit.Items.Count <= 0 Then
            ckUnit.Checked = True
            ckUnit.Enabled = False
            LVUnit.Enabled = False
        End If
        If LvHardware.Items.Count <= 0 Then
            ckHardware.Checked = True
            ckHardware.Enabled = False
            LvHardware.Enabled = False
        End If
        ' Exact text matches; these options confirm the NORREVO box automatically.
        If optGlazedKD = "Hardware Only" Or optGlazedKD = "KD Door KD Panel" Or optGlazedKD = "Setup Only" Then
            ckNORREVO.Checked = True
            ckNORREVO.Enabled = False
        End If
    End Sub
End Class
