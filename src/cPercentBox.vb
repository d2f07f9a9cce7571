''' <summary>
''' Single-line box for a percentage, set up like the whole-number box with "0", bold 10.2-point
''' type and select-all on double-click. On leaving, empty text turns into "0", one trailing % is
''' cut and the rest trimmed, numeric text is replaced by dbl of it rounded to one place, and other
''' text gets an error box, a reset to "0" and a queued refocus.
''' </summary>
Class cPercentBox
    Inherits System.Windows.Forms.TextBox
    Sub New(ByVal Container As System.ComponentModel.IContainer)
        Me.New()
        Container.Add(Me)
    End Sub
    Sub New()
        MyBase.New()
        InitializeComponent()
        Text = "0"
        Multiline = False
        ForeColor = Color.Black
        Dim myFont As New Font("Microsoft Sans Serif", 10.2, FontStyle.Bold)
        Font = myFont
    End Sub
    Protected Overrides Sub OnDoubleClick(e As EventArgs)
        MyBase.OnDoubleClick(e)
        SelectAll()
    End Sub
    Protected Overrides Sub OnLeave(e As EventArgs)
        MyBase.OnLeave(e)
        If Text = "" Then
            Text = "0"
        End If
        ' A trailing % sign is accepted and dropped.
        If Text.EndsWith("%") Then Text = Trim(Text.Substring(0, Text.Length - 1))
        ' A lone "%" is empty by this point and so fails IsNumeric.
        If IsNumeric(Text) Then
            Text = Math.Round(CDbl(dbl(Text)), 1)
        Else
            MsgBox("Entry Not Accepted", MsgBoxStyle.Critical, "Error")
            Text = "0"
            BeginInvoke(New System.Windows.Forms.MethodInvoker(Sub()
                                                                  Focus()
                                                                  SelectAll()
                                                              End Sub))
        End If
    End Sub
End Class
