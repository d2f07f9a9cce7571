''' <summary>
''' Lets a user pick a stock part and edit its three-letter flag code, which may contain only S and
''' F. Saves go through dbUpdateStockFlags and are logged with logScan. Combo indexes map directly
''' to rows of doors, so both are rebuilt together by loadData. txtAlt.Tag keeps the flags as
''' loaded, so a save with no change is skipped and the log can show the old and new values.
''' </summary>
Public Class frmStockDoor
    ''' <summary>
    ''' Column positions within each doors row.
    ''' </summary>
    Enum col
        Part
        Desc
        Uom
        Alt
    End Enum
    Dim doors(,) As String

    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control and is not passed on.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub frmStockDoor_Load(sender As Object, e As EventArgs) Handles Me.Load
        loadData()
    End Sub
    Private Sub loadData()
        doors = dbStockGlassList
        cmbParts.Items.Clear()
        For r = 0 To UBound(doors)
            ' Each combo item joins the part and its flags with a comma.
            cmbParts.Items.Add($"{doors(r, col.Part)}, {doors(r, col.Alt)}")
        Next
        cmbParts.SelectedItem = -1
        cmbParts.Text = ""
        lblDesc.Text = ""
        txtAlt.Text = ""
        txtAlt.Tag = ""
    End Sub
    Private Sub cmbParts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbParts.SelectedIndexChanged
        Dim index As Integer = cmbParts.SelectedIndex
        If index < 0 Then Return
        lblDesc.Text = doors(index, col.Desc)
        txtAlt.Text = doors(index, col.Alt)
        txtAlt.Tag = doors(index, col.Alt)
    End Sub
    Private Sub lblGlassList_Click(sender As Object, e As EventArgs) Handles lblGlassList.DoubleClick
        Dim rptName As String = sender.text & " Report"
        Dim rptHeaders As String = "Part_150,Description_350,UOM_50,Flags_70"
        ' The double click lists every row in a report, using fixed column widths.
        Dim rptData(,) As String = dbStockGlassList()
        ShowReport(rptName, rptHeaders, rptData)
    End Sub
    Private Function Valid() As Boolean
        If txtAlt.Text = "" Then Return False
        ' The code must be exactly three characters, each S or F; for example, SFS passes, while
        ' SF and SXS fail.
        If Len(txtAlt.Text) <> 3 Then Return False
        Dim cc() As Char = txtAlt.Text.ToCharArray
        If cc(0) <> "S" And cc(0) <> "F" Then Return False
        If cc(1) <> "S" And cc(1) <> "F" Then Return False
        If cc(2) <> "S" And cc(2) <> "F" Then Return False
        Return True
    End Function
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not Valid() Then
            MsgBox("Invalid Entry")
            txtAlt.Focus()
            Return
        End If
        ' Saving with unchanged flags does nothing.
        If txtAlt.Text <> txtAlt.Tag Then
            Dim index As Integer = cmbParts.SelectedIndex
            If index < 0 Then Return
            dbUpdateStockFlags(doors(index, col.Part), txtAlt.Text)
            Dim usr As String = MyUser(3)
            logScan(0, doors(index, col.Part), $"{usr} Changed Stock Door flags from {txtAlt.Tag} to {txtAlt.Text}")
            ' Reloading clears the selection and the fields, so Tag is only set again from fresh
            ' data when a part is picked.
            loadData()
        End If
    End Sub
End Class
