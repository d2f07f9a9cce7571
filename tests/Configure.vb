Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>What the configurator tests share: a customer to pick, a configurator driven from frmMain, the parts a unit needs.</summary>
Module Configure

    ''' <summary>A new customer of the administrator's branch, made through the program's own data function.</summary>
    Friend Function NewCustomer() As String
        Dim number As String = CStr(100000 + New Random().Next(800000))
        Dim val(21) As String
        For i = 0 To 21 : val(i) = "" : Next
        val(0) = number : val(1) = Session.Unique("Cust") : val(2) = "Test Co" : val(3) = MyUser(UserData.Location)
        val(8) = "1" : val(9) = "1" : val(10) = "1" : val(16) = "0" : val(20) = "0"
        dbInsertCustomer(val)
        Return number
    End Function

    ''' <summary>
    ''' Opens a modal form through open (a menu item's click, openConfiguration ...) and runs script on it once its
    ''' Shown has finished (no other modal window above it and ready says so), then closes it. Script runs from a
    ''' timer of its own, so Dialogs still answers the windows it opens. Faults in script or the form come back here.
    ''' </summary>
    Friend Sub Drive(d As Dialogs, formType As Type, open As Action, ready As Func(Of Form, Boolean), script As Action(Of Form))
        Dim failure As Exception = Nothing
        Dim onThread As Threading.ThreadExceptionEventHandler = Sub(s, e) If failure Is Nothing Then failure = e.Exception
        AddHandler Application.ThreadException, onThread
        d.OnForm(formType) = Sub(f)
                                 Dim t As New Timer With {.Interval = 100}
                                 AddHandler t.Tick, Sub()
                                                        If Application.OpenForms.Cast(Of Form).Any(Function(x) x IsNot f AndAlso x.Visible AndAlso x.Modal) Then Return
                                                        If failure Is Nothing AndAlso Not ready(f) Then Return
                                                        t.Stop()
                                                        Try
                                                            If failure Is Nothing Then script(f)
                                                        Catch ex As Exception
                                                            failure = ex
                                                        End Try
                                                        For Each x In Application.OpenForms.Cast(Of Form).Where(Function(o) o IsNot f AndAlso o.Visible AndAlso o.Modal).ToList()
                                                            x.Dispose()
                                                        Next
                                                        d.Reply = DialogResult.Yes
                                                        For attempt = 1 To 2
                                                            Try
                                                                If f.Visible Then f.Close()
                                                            Catch ex As Exception
                                                                If failure Is Nothing Then failure = ex
                                                            End Try
                                                        Next
                                                        If f.Visible Then f.Dispose()
                                                    End Sub
                                 t.Start()
                             End Sub
        Try
            open()
        Finally
            RemoveHandler Application.ThreadException, onThread
            d.OnForm.Remove(formType)
        End Try
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Signs in, makes a customer, shows frmMain, and has the customer picker choose it and NORREVO's notice closed.</summary>
    Friend Function OpenMain(d As Dialogs, ByRef cust As String) As frmMain
        Session.SignInAdmin()
        cust = NewCustomer()
        Dim number As String = cust
        Dim main As New frmMain()
        main.Show()
        d.OnForm(GetType(frmCustomer)) = Sub(f)
                                             Dim c = DirectCast(f, frmCustomer)
                                             c.cmbLoc.SelectedItem = "All"
                                             c.txtSearch.Text = number
                                             c.btnOK.PerformClick()
                                         End Sub
        d.OnForm(GetType(frmNORREVO)) = Sub(f) DirectCast(f, frmNORREVO).btnNORREVOOk.PerformClick()
        Return main
    End Function

    ''' <summary>Puts the parts a unit needs into the parts list (at 10.00 each), as parts maintenance does.</summary>
    Friend Sub AddParts(ParamArray ids() As String)
        For Each id In ids
            If dbGetPartinfo(id)(0) = "" Then dbAddPart(id, "Part " & id, "", "EA", 10, 0, "", "", "", 1, 1, "", 0, "", 0, "", 0)
        Next
    End Sub

    ''' <summary>The part numbers of bom's lines that the parts list lacks.</summary>
    Friend Function MissingParts(bom As qeBOM) As List(Of String)
        Dim res As New List(Of String)
        If bom Is Nothing Then Return res
        For i = 0 To bom.ItemCount - 1
            If bom(i).Desc = "***Part not found****" Then res.Add(bom(i).Part)
            res.AddRange(MissingParts(bom(i)))
        Next
        Return res
    End Function

    Friend Sub CloseMain(main As frmMain)
        main.Close()
        Application.DoEvents()
    End Sub

End Module
