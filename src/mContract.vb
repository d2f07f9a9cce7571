''' <summary>
''' Finds a contract price for the unit being quoted and turns it into the customer's price.
''' lookupContract chooses which customer numbers to try. For each one it calls the routine for the
''' current Product. That routine first rejects excluded configurations. It then picks one contract
''' type from the shared option state, fetches that type's rows through dbGetContracts, and returns
''' the first row whose door size and openings fit the row's tolerances. priceWith_RIP_OOS adds
''' per-item charges from the BOM counts, and CustDisc supplies the factor that lookupContract
''' divides by. The shared state read here (customer, Product, the option fields, DoorPanel and
''' unitBOM) must be filled before a lookup.
''' </summary>
Public Module mContract


#Region "Contract Numbers"
    '/// CUSTOMER CONTRACT COST 
    '   > make DB charges in mDataSQL (dbContractTypes, dbGetContracts)


#Region "Contracts"


    ''' <summary>
    ''' Members take implicit values 0 to 28 in declaration order. Each literal type number passed
    ''' to dbGetContracts below equals the value of the member of the same name:
    ''' FramedGulfStandAlone is 5 and SemiCpAtlanticDoor_NIP_BRP is 28. ContractUnit_toType also
    ''' turns stored numbers back into members. New members therefore belong at the end, because
    ''' inserting or reordering shifts every later value.
    ''' </summary>
    Public Enum contractUnitTypes
        undefined = 0
        FramedAtlanticStandAlone          '[U-19]
        FramedAtlanticDoorInline
        SemiKoAtlanticDoorInline
        SemiCpAtlanticDoorInline
        FramedGulfStandAlone
        Semi14GulfStandAlone_24
        FramedAtlanticDoorInlineButInline
        FramedAtlanticDoorInlineButReturn
        FramedAtlanticDoorInlineGzKd
        FramedAtlanticDoorInlineButReturnGzKd
        HybridAtlDoorInline_wChannel
        HybridAtlDoorInline_wClamps
        Pacific_600FFP_DoorInline_wChannel
        Pacific_600FFP_DoorInline_wClamps
        FramedAtlanticDoor_NIP
        FramedAtlanticDoor_NIP_BRP       '[U-35]  w/Bumper Return Panel
        FramedAtlanticDoor_BIP_BRP
        FramedAtlanticDoor_IP_BIP_BRP
        Pacific_650FSP_DoorInline_wChannel
        Pacific_650FSP_DoorInline_wClamps
        FramedAtlanticInlineDoorInline
        SemiKoAtlanticInlineDoorInline
        FramedAtlanticButInlineDoorButInline
        SemiKoAtlanticButInlineDoorButInline
        SemiKoAtlanticDoor_NIP
        SemiCpAtlanticDoor_NIP
        SemiKoAtlanticDoor_NIP_BRP       '[U-39]
        SemiCpAtlanticDoor_NIP_BRP
    End Enum
    ''' <summary>
    ''' Calls dbContractTypes on every call and scans its rows for the one whose column 0 equals the
    ''' enum value. It returns that row's column 1 name. The comparison relies on implicit
    ''' conversion between the enum and the stored text. A value with no row gives the literal
    ''' "undefined".
    ''' </summary>
    Public Function ContractUnitType_toString(ByVal val As contractUnitTypes) As String
        Dim dbCntr(,) As String = mDataSQL.dbContractTypes()
        ' UBound without a rank argument gives the upper bound of the first dimension, so the loop
        ' runs over rows and reads only columns 0 and 1 of each.
        For a As Integer = 0 To UBound(dbCntr)
            If val = dbCntr(a, 0) Then Return dbCntr(a, 1)
        Next
        Return "undefined"
    End Function
    ''' <summary>
    ''' Works the reverse way from ContractUnitType_toString. It matches the name against column 1
    ''' and converts the first matching row's column 0 text to the enum. An unknown name gives
    ''' undefined (0), which none of the Select Case blocks below list, so it always lands in Case
    ''' Else.
    ''' </summary>
    Public Function ContractUnit_toType(ByVal val As String) As contractUnitTypes
        Dim dbCntr(,) As String = mDataSQL.dbContractTypes()
        For a As Integer = 0 To UBound(dbCntr)
            If val = dbCntr(a, 1) Then Return dbCntr(a, 0)
        Next
        Return contractUnitTypes.undefined
    End Function

    ''' <summary>
    ''' returns -1 if True, 0 if false;  
    ''' </summary>
    ''' <returns></returns>
    Public Function isStandAloneContract(ByVal val As String) As Integer
        ' An empty name returns before the type table is read. The Boolean literals in this
        ' function are widened to its Integer return type.
        If val = "" Then Return False
        ' Only the three stand-alone members count. Any name that maps to undefined or to an
        ' inline, return or notch type falls to Case Else.
        Select Case ContractUnit_toType(val)
            Case mContract.contractUnitTypes.FramedGulfStandAlone
                Return True
            Case mContract.contractUnitTypes.Semi14GulfStandAlone_24
                Return True
            Case mContract.contractUnitTypes.FramedAtlanticStandAlone
                Return True
            Case Else
                Return False
        End Select
    End Function


    ''' <summary>
    ''' Returns -1 for the seven types whose members carry a return panel (ButReturn, ButReturnGzKd
    ''' and the five BRP members) and 0 for everything else. This uses the same -1/0 convention as
    ''' isStandAloneContract. An empty name returns 0 without reading the type table.
    ''' </summary>
    Public Function ContractHasReturn(ByVal val As String) As Integer
        If val = "" Then Return 0

        Select Case ContractUnit_toType(val)
            Case mContract.contractUnitTypes.FramedAtlanticDoorInlineButReturn
                Return -1
            Case mContract.contractUnitTypes.FramedAtlanticDoorInlineButReturnGzKd
                Return -1
            Case mContract.contractUnitTypes.FramedAtlanticDoor_NIP_BRP
                Return -1
            Case mContract.contractUnitTypes.SemiKoAtlanticDoor_NIP_BRP
                Return -1
            Case mContract.contractUnitTypes.SemiCpAtlanticDoor_NIP_BRP
                Return -1
            Case mContract.contractUnitTypes.FramedAtlanticDoor_BIP_BRP
                Return -1
            Case mContract.contractUnitTypes.FramedAtlanticDoor_IP_BIP_BRP
                Return -1
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' returns a float array of 2.  Array element 0 contains the price of the contract.  Array element 1 contains the row ID from the contract table.
    ''' </summary>
    ''' <returns></returns>
    Public Function lookupContract(ByVal myform As Windows.Forms.Form) As Single()
        ' c starts at zero, so an unrecognised Product or a quote with no customer ends with price
        ' 0 and row ID 0.
        Dim c As Single() = {0, 0}
        ' With optNORREVO set, every lookup is skipped and a zero price and zero row ID are returned
        ' without the discount step.
        If optNORREVO Then Return {0, 0}

        ' Without a customer the loop is skipped. The final line then divides 0 by CustDisc, which
        ' is 1 when customer is Nothing, giving {0, 0}.
        If customer IsNot Nothing Then
            ' Column 0 of customer is used as the customer number. It is tried first, so the
            ' customer's own contracts take precedence over the AGM ones.
            Dim custNo As New List(Of Integer) From {CInt(customer(0))}
            ' -116 is added only for AGM customers and is tried only after the customer's own
            ' number yields no positive price.
            If isAGM() Then custNo.Add(-116)

            For cnt As Integer = 0 To custNo.Count - 1
                ' Only the routine for the current Product runs. myform is converted at the call
                ' to that routine's form type (frmGulf, frmAtlantic, frmHybrid or frmPacific). The
                ' form passed in must therefore be the one matching Product, or the conversion
                ' throws InvalidCastException.
                If Product = "Gulf" Then c = GulfContracts(CStr(custNo(cnt)), myform)
                If Product = "Atlantic" Then c = AtlanticContracts(CStr(custNo(cnt)), myform)
                If Product = "Atl-Hybrid" Then c = HybridAtlContracts(CStr(custNo(cnt)), myform)
                If Product = "Pacific" Then c = PacificContracts(CStr(custNo(cnt)), myform)
                ' A price of 0 means no row fit, or the fitting row was excluded by
                ' priceWith_RIP_OOS, so the next customer number is tried. A positive price stops
                ' the search. If every number fails, c keeps the last routine's {0, 0}.
                If c(0) > 0 Then Exit For
            Next

        End If
        ' The contract price is divided by the customer's factor and rounded to two decimals,
        ' while the row ID passes through unchanged. Example: a contract price of 425 with a Gulf
        ' factor of 0.85 gives 425 / 0.85 = 500.00. With no usable factor, CustDisc returns 1 and
        ' 425 stays 425.00.
        Return {CSng(Math.Round(c(0) / CustDisc(), 2)), c(1)}

    End Function

    ''' <summary>
    ''' returns a single array; (0) = discount price and last() = contract id number for reference
    ''' </summary>
    Private Function GulfContracts(ByVal custNumb As String, ByVal myform As frmGulf) As Single()
        ' ct and p are filled only inside a chosen branch. When neither branch condition holds, no
        ' table is read and the function falls through to {0, 0}.
        Dim ct(,) As String = {}
        Dim p As Single = 0
        If curbLeveler Then Return {0, 0}       ' exclude all standalone curb Leveler contracts
        If K_Count() > 0 Then Return {0, 0}     ' exclude all contracts with K-62 part numbers
        ' Both counts come from unitBOM before any branch is chosen, so every candidate row is
        ' priced with the same rip and oos quantities.
        Dim RC As Integer = ripCount()          ' how many rips do we have
        Dim OC As Integer = oosCount()          ' how many oos do we have

        ' FramedGulfStandAlone (U-5)
        If isStandAloneBypass() And GulDoorOpt = GulDoorOpts.Framed And optGlazedKD = "Complete Unit" Then
            ' p is the level opening, which is compared against the row's nominal opening in
            ' column 6.
            p = LevelOpening()      'Framed Gulf/Atl
            ' Type 5 is FramedGulfStandAlone. Rows are fetched for this customer number and the
            ' current hardware and glass colours.
            ct = dbGetContracts(CInt(custNumb), 5, optHDColor, optGLColor)    ' '[tblContract]  [5]  'Framed Gulf/Atl Stand Alone'
            For a As Integer = 0 To UBound(ct)
                ' Gulf reads the height from Shower.Door(0) rather than DoorPanel. The comparison
                ' is exact, with the column 8 text converted implicitly, so there is no height
                ' tolerance.
                If Shower.Door(0).pHeight = ct(a, 8) Then
                    ' The opening window runs from column 6 minus column 12 up to column 6 plus
                    ' column 11, both bounds included. Example: nominal 48 with column 12 = 0.5
                    ' and column 11 = 1 accepts openings from 47.5 to 49. An opening of 49.25
                    ' fails, and the scan moves to the next row.
                    If p >= dbl(ct(a, 6)) - dbl(ct(a, 12)) Then
                        If p <= dbl(ct(a, 6)) + dbl(ct(a, 11)) Then
                            ' The first row that passes wins. When windows overlap, the row order
                            ' returned by dbGetContracts decides the price.
                            Return priceWith_RIP_OOS(ct, a, RC, OC)
                        End If
                    End If
                End If
            Next

        'Semi14GulfStandAlone_24  (U-30)
        ElseIf isStandAloneBypass() And GulDoorOpt = GulDoorOpts.SemiFL14 And optGlazedKD = "Complete Unit" And
                myform.cmbBarL.Text = "T-Bar 24" And myform.cmbBarR.Text = "T-Bar 24" Then
            p = LevelOpening()      'Framed Gulf/Atl
            ' Type 6, Semi14GulfStandAlone_24, is reached only when both T-bar combos read exactly
            ' "T-Bar 24". Any other bar choice leaves the semi unit without a contract.
            ct = dbGetContracts(CInt(custNumb), 6, optHDColor, optGLColor)    ' '[6]  [tblContract]
            For a As Integer = 0 To UBound(ct)
                If Shower.Door(0).pHeight = ct(a, 8) Then
                    If p >= dbl(ct(a, 6)) - dbl(ct(a, 12)) Then
                        If p <= dbl(ct(a, 6)) + dbl(ct(a, 11)) Then
                            Return priceWith_RIP_OOS(ct, a, RC, OC)
                        End If
                    End If
                End If
            Next
        End If

        ' Reached when no branch applied or when no row of the chosen type fit its windows.
        Return {0, 0}

    End Function

    ''' <summary>
    ''' Before any table is read, the guards reject a unit with no door, a curb leveler, a T-bar
    ''' span, a curb or strike option, an angled wall on either side, or a TF-38HC part. The ElseIf
    ''' chain then picks exactly one contract type from the layout predicate, AtlDoorOpt,
    ''' optGlazedKD and AtlTopOpt. Only that type's table is searched, even if its rows give no fit
    ''' and a later branch would also have matched the layout.
    ''' </summary>
    Private Function AtlanticContracts(ByVal custNumb As String, ByVal myform As frmAtlantic) As Single()
        If noDoor Then Return {0, 0}
        If curbLeveler Then Return {0, 0}       ' exclude all standalone curb Leveler contracts
        ' Any positive T-bar span excludes the unit from contract pricing.
        If DoorPanel.mTbars.mTbarSpan > 0 Then Return {0, 0}
        If AtlCurbOpt <> AtlCurbOpts.None Then Return {0, 0}
        If AtlStrikeOpt <> AtlStrikeOpts.None Then Return {0, 0}
        If AtlAngleWallL <> AtlAngleWallOpts.noAngle Then Return {0, 0}
        If AtlAngleWallR <> AtlAngleWallOpts.noAngle Then Return {0, 0}
        ' Each product routine makes this check, so one TF-38HC item in the BOM removes every
        ' contract price.
        If K_Count() > 0 Then Return {0, 0}     ' exclude all contracts with K-62 part numbers
        Dim RC As Integer = ripCount()          ' how many rips do we have
        Dim OC As Integer = oosCount()          ' how many oos do we have

        Dim ct(,) As String = {}        ' [cnt] [cProps]
        Dim p As Single = 0
        ' wth is read only by the BIP_BRP branch, which matches door width within a tolerance
        ' instead of exactly.
        Dim wth As Single = 0                               ' current door panel width
        ' rtnO is filled only in branches for units with a return panel, where it must fall inside
        ' the column 7 window.
        Dim rtnO As Single = 0                              ' return opening size for current panel w/doors on the left

        ' VB's And evaluates every operand, so each predicate call and form read in a condition
        ' runs even when an earlier part is already False.
        If isStandAloneDoor() And AtlDoorOpt = AtlDoorOpts.Framed And optGlazedKD = "Complete Unit" _
                And AtlTopOpt = AtlTopOpts.ReversibleStandAlone Then
            ' FramedAtlanticStandAlone (U-19)
            p = LevelOpening()      'Framed Gulf/Atl
            ' Type 1 is FramedAtlanticStandAlone. Unlike the inline branches, it matches only
            ' height and opening, not door width.
            ct = dbGetContracts(CInt(custNumb), 1, optHDColor, optGLColor)    ' [tblContract]
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pHeight = ct(cnt, 8) Then
                    If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                        If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                            Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                        End If
                    End If
                End If
            Next

        ElseIf IsDoor_and_LevInline() And AtlDoorOpt = AtlDoorOpts.Framed And optGlazedKD = "Complete Unit" _
                    And AtlTopOpt = AtlTopOpts.Header Then
            ' FramedAtlanticDoorInline(U-20)
            p = LevelOpening()      'Framed Gulf/Atl
            ct = dbGetContracts(CInt(custNumb), 2, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                ' Inline rows also require the door panel width to equal column 5 exactly, so a
                ' door 30 wide never matches a row stored as 29.5.
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

            ' FramedAtlanticDoor_NIP
        ElseIf isAtlanticDoor_NotchInline() And AtlDoorOpt = AtlDoorOpts.Framed And optGlazedKD = "Complete Unit" _
                        And AtlTopOpt = AtlTopOpts.Header Then
            ' The notch-inline branches measure TotalOpening instead of LevelOpening against
            ' column 6.
            p = TotalOpening()      'Framed Gulf/Atl
            ct = dbGetContracts(CInt(custNumb), 15, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf IsDoor_and_LevInline() And AtlDoorOpt = AtlDoorOpts.SemiFL And optGlazedKD = "Complete Unit" _
                        And AtlTopOpt = AtlTopOpts.Header Then
            ' SemiKoAtlanticDoorInline(U-22)
            p = LevelOpening()      'Framed Gulf/Atl
            ' Type 3 differs from type 2 only by the semi door option; the matching rules are the
            ' same.
            ct = dbGetContracts(CInt(custNumb), 3, optHDColor, optGLColor) '[tblContract] [3] 'SemiKoAtlanticDoorInline
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf IsDoor_and_LevInline() And AtlDoorOpt = AtlDoorOpts.SemiFLCP And optGlazedKD = "Complete Unit" _
                            And AtlTopOpt = AtlTopOpts.Header And myform.cmbHandle.Text = "6 C-Pull" Then
            ' SemiCpAtlanticDoorInline(U-23)
            p = LevelOpening()      'Framed Gulf/Atl
            ' The semi C-pull branch also requires the handle combo to read "6 C-Pull". With any
            ' other handle the chain continues, and no later branch pairs IsDoor_and_LevInline
            ' with SemiFLCP, so the unit gets no contract.
            ct = dbGetContracts(CInt(custNumb), 4, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf isAtlanticDoor_LevInline_ButInline() And AtlDoorOpt = AtlDoorOpts.Framed And optGlazedKD = "Complete Unit" _
                        And AtlTopOpt = AtlTopOpts.Header Then
            ' FramedAtlanticDoorInlineButInline
            p = TotalOpening()      'Framed Gulf/Atl
            ' Type 7 (butt inline) measures TotalOpening; width and height are still exact.
            ct = dbGetContracts(CInt(custNumb), 7, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf isAtlanticDoor_LevInline_ButReturn() And AtlDoorOpt = AtlDoorOpts.Framed And optGlazedKD = "Complete Unit" _
                            And AtlTopOpt = AtlTopOpts.Header Then
            ' FramedAtlanticDoorInlineButReturn
            p = LevelOpening()      'Framed Gulf/Atl
            ' ReturnOpening gives the return side's opening. It is checked against column 7 using
            ' the same column 12 and column 11 tolerances as the main opening.
            rtnO = ReturnOpening()  ' this return door opening
            ct = dbGetContracts(CInt(custNumb), 8, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then                  ' default height
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then

                                ' Both windows must pass. Example: column 7 = 36 with tolerances
                                ' 0.5 and 1 accepts return openings from 35.5 to 37. A row whose
                                ' main opening fits but whose return is 37.5 is skipped.
                                If rtnO >= dbl(ct(cnt, 7)) - dbl(ct(cnt, 12)) Then
                                    If rtnO <= dbl(ct(cnt, 7)) + dbl(ct(cnt, 11)) Then

                                        Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            Next

        ElseIf isAtlanticDoor_NotchInline_ButtReturn() And AtlDoorOpt = AtlDoorOpts.Framed And optGlazedKD = "Complete Unit" _
                            And AtlTopOpt = AtlTopOpts.Header Then
            ' FramedAtlanticDoor_NIP_BRP
            p = TotalOpening()
            rtnO = ReturnOpening()  ' this return door opening
            ' Type 16 is FramedAtlanticDoor_NIP_BRP, which uses the total opening plus the return
            ' window.
            ct = dbGetContracts(CInt(custNumb), 16, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then                  ' default height
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then

                                If rtnO >= dbl(ct(cnt, 7)) - dbl(ct(cnt, 12)) Then
                                    If rtnO <= dbl(ct(cnt, 7)) + dbl(ct(cnt, 11)) Then

                                        Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            Next

        ElseIf isAtlanticDoor_NotchInline_ButtReturn() And AtlDoorOpt = AtlDoorOpts.SemiFL And optGlazedKD = "Complete Unit" _
                            And AtlTopOpt = AtlTopOpts.Header Then
            ' SemiKoAtlanticDoor_NIP_BRP
            p = TotalOpening()
            rtnO = ReturnOpening()  ' this return door opening
            ' Types 27 and 28 use the same layout test and windows as type 16 and are separated
            ' only by AtlDoorOpt.
            ct = dbGetContracts(CInt(custNumb), 27, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then                  ' default height
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then

                                If rtnO >= dbl(ct(cnt, 7)) - dbl(ct(cnt, 12)) Then
                                    If rtnO <= dbl(ct(cnt, 7)) + dbl(ct(cnt, 11)) Then

                                        Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            Next

        ElseIf isAtlanticDoor_NotchInline_ButtReturn() And AtlDoorOpt = AtlDoorOpts.SemiFLCP And optGlazedKD = "Complete Unit" _
                            And AtlTopOpt = AtlTopOpts.Header Then
            ' SemiCpAtlanticDoor_NIP_BRP
            p = TotalOpening()
            rtnO = ReturnOpening()  ' this return door opening
            ct = dbGetContracts(CInt(custNumb), 28, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then                  ' default height
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then

                                If rtnO >= dbl(ct(cnt, 7)) - dbl(ct(cnt, 12)) Then
                                    If rtnO <= dbl(ct(cnt, 7)) + dbl(ct(cnt, 11)) Then

                                        Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            Next

        ElseIf IsDoor_and_LevInline() And AtlDoorOpt = AtlDoorOpts.Framed And optGlazedKD = "Glazed Door KD Panel" _
                    And AtlTopOpt = AtlTopOpts.Header Then
            ' FramedAtlanticDoorInlineGzKd
            p = LevelOpening()
            ' The glazed-door-KD branches are chosen by optGlazedKD, so they never collide with
            ' the Complete Unit branches of the same layout earlier in the chain.
            ct = dbGetContracts(CInt(custNumb), 9, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf isAtlanticDoor_LevInline_ButReturn() And AtlDoorOpt = AtlDoorOpts.Framed And optGlazedKD = "Glazed Door KD Panel" _
                    And AtlTopOpt = AtlTopOpts.Header Then
            ' FramedAtlanticDoorInlineButReturnGzKd
            p = LevelOpening()      'Framed Gulf/Atl
            rtnO = ReturnOpening()  ' this return door opening
            ' Type 10 applies the return window like type 8 but reads the glazed-door-KD table.
            ct = dbGetContracts(CInt(custNumb), 10, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then

                                If rtnO >= dbl(ct(cnt, 7)) - dbl(ct(cnt, 12)) Then
                                    If rtnO <= dbl(ct(cnt, 7)) + dbl(ct(cnt, 11)) Then

                                        Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            Next

        ElseIf hasDoor_OneButInline_OneButReturn_SameSide() And AtlDoorOpt = AtlDoorOpts.Framed And optGlazedKD = "Complete Unit" _
                            And AtlTopOpt = AtlTopOpts.Header Then
            ' FramedAtlanticDoor_BIP_BRP
            wth = DoorPanel.pWidth
            p = TotalOpening()      'Framed Gulf/Atl
            rtnO = ReturnOpening()  ' this return door opening
            ct = dbGetContracts(CInt(custNumb), 17, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pHeight = ct(cnt, 8) Then                  ' default height
                    If wth >= dbl(ct(cnt, 5)) - dbl(ct(cnt, 12)) Then
                        If wth <= dbl(ct(cnt, 5)) + dbl(ct(cnt, 11)) Then

                            If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                                If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then

                                    If rtnO >= dbl(ct(cnt, 7)) - dbl(ct(cnt, 12)) Then
                                        If rtnO <= dbl(ct(cnt, 7)) + dbl(ct(cnt, 11)) Then
                                            Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                                        End If
                                    End If

                                End If
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf isAtlanticDoor_LevInline_ButInline_ButReturn() And AtlDoorOpt = AtlDoorOpts.Framed And optGlazedKD = "Complete Unit" _
                            And AtlTopOpt = AtlTopOpts.Header Then
            ' Type 18 matches the FramedAtlanticDoor_IP_BIP_BRP member by value. It checks exact
            ' width and height plus the main and return windows.
            p = TotalOpening()
            rtnO = ReturnOpening()  ' this return door opening
            ct = dbGetContracts(CInt(custNumb), 18, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then                  ' default height
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then

                                If rtnO >= dbl(ct(cnt, 7)) - dbl(ct(cnt, 12)) Then
                                    If rtnO <= dbl(ct(cnt, 7)) + dbl(ct(cnt, 11)) Then

                                        Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            Next

        ElseIf isAtlanticLevInline_Door_LevInline() And AtlDoorOpt = AtlDoorOpts.Framed And optGlazedKD = "Complete Unit" _
                            And AtlTopOpt = AtlTopOpts.Header Then
            ' Framed AtlanticInline_Door_LevInline 
            p = LevelOpening()      'Framed Gulf/Atl
            ' Type 21 needs an inline panel on both sides of the door and matches on the level
            ' opening.
            ct = dbGetContracts(CInt(custNumb), 21, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf isAtlanticLevInline_Door_LevInline() And AtlDoorOpt = AtlDoorOpts.SemiFL And optGlazedKD = "Complete Unit" _
                    And AtlTopOpt = AtlTopOpts.Header Then
            ' SemiKo AtlanticInline_Door_LevInline 
            p = LevelOpening()      'Framed Gulf/Atl
            ct = dbGetContracts(CInt(custNumb), 22, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf isAtlanticButInline_Door_ButInline() And AtlDoorOpt = AtlDoorOpts.Framed And optGlazedKD = "Complete Unit" _
               And AtlTopOpt = AtlTopOpts.Header Then
            p = TotalOpening()
            ' Framed AtlanticButInline_Door_ButInline
            ct = dbGetContracts(CInt(custNumb), 23, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                ' For these rows column 5 is a maximum width. A door 28 wide fits a row of 30, so
                ' when rows of several widths fit, the first one returned wins.
                If DoorPanel.pWidth <= ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf isAtlanticButInline_Door_ButInline() And AtlDoorOpt = AtlDoorOpts.SemiFL And optGlazedKD = "Complete Unit" _
               And AtlTopOpt = AtlTopOpts.Header Then
            p = TotalOpening()
            ' SemiKo AtlanticButInline_Door_ButInline
            ct = dbGetContracts(CInt(custNumb), 24, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth <= ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf isAtlanticDoor_NotchInline() And AtlDoorOpt = AtlDoorOpts.SemiFL And optGlazedKD = "Complete Unit" _
                        And AtlTopOpt = AtlTopOpts.Header Then
            ' SemiKoAtlanticDoor_NIP
            p = TotalOpening()
            ' Types 25 and 26 are the semi variants of type 15, measured on the total opening.
            ct = dbGetContracts(CInt(custNumb), 25, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf isAtlanticDoor_NotchInline() And AtlDoorOpt = AtlDoorOpts.SemiFLCP And optGlazedKD = "Complete Unit" _
                        And AtlTopOpt = AtlTopOpts.Header Then
            ' SemiCpAtlanticDoor_NIP
            p = TotalOpening()
            ct = dbGetContracts(CInt(custNumb), 26, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        End If

        ' Shared fall-through for every branch, whether no layout matched or no row fit.
        Return {0, 0}

    End Function

    ''' <summary>
    ''' Hybrid units match only with an open top, a full curb base, a "6 C-Pull" handle and matching
    ''' door and unit height texts. The wall install choice picks type 11 (Hi Channel) or type 12
    ''' (Panel Clamps (fab)). No T-bar, strike or angle-wall guards apply here.
    ''' </summary>
    Private Function HybridAtlContracts(ByVal custNumb As String, ByVal myform As frmHybrid) As Single()
        If noDoor Then Return {0, 0}
        If curbLeveler Then Return {0, 0}       ' exclude all standalone curb Leveler contracts
        If K_Count() > 0 Then Return {0, 0}     ' exclude all contracts with K-62 part numbers
        Dim RC As Integer = ripCount()          ' how many rips do we have
        Dim OC As Integer = oosCount()          ' how many oos do we have

        Dim ct(,) As String = {}        ' [cnt] [cProps]
        Dim p As Single = 0
        Dim wth As Single = 0           ' current door panel width

        ' The heights are compared as text, so "84" and "84.0" do not match even though the
        ' numbers are equal.
        If IsDoor_and_LevInline() And optGlazedKD = "Complete Unit" And myform.cmbOptionTop.Text = "Open Top - No Header" _
                And myform.cmbPanelInstallW.Text = "Hi Channel" And myform.cmbCurb.Text = "Full Curb Base" And myform.txtDH.Text = frmHybrid.txtUH.Text _
                And myform.cmbHandle.Text = "6 C-Pull" Then
            p = LevelOpening()      'Framed Gulf/Atl
            ct = dbGetContracts(CInt(custNumb), 11, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf IsDoor_and_LevInline() And optGlazedKD = "Complete Unit" And myform.cmbOptionTop.Text = "Open Top - No Header" _
                And myform.cmbPanelInstallW.Text = "Panel Clamps (fab)" And myform.cmbCurb.Text = "Full Curb Base" And myform.txtDH.Text = frmHybrid.txtUH.Text _
                And myform.cmbHandle.Text = "6 C-Pull" Then
            p = LevelOpening()      'Framed Gulf/Atl
            ct = dbGetContracts(CInt(custNumb), 12, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        End If
        Return {0, 0}

    End Function

    ''' <summary>
    ''' Pacific has no curb-leveler guard. Its four branches pick type 13 or 14 for Standard
    ''' hardware (Washington hinge, full plate) and type 19 or 20 for Heavy Duty (Lincoln hinge,
    ''' short plate), with channel or clamps chosen by the install combos.
    ''' </summary>
    Private Function PacificContracts(ByVal custNumb As String, ByVal myform As frmPacific) As Single()
        If noDoor Then Return {0, 0}
        If K_Count() > 0 Then Return {0, 0}     ' exclude all contracts with K-62 part numbers
        Dim RC As Integer = ripCount()          ' how many rips do we have
        Dim OC As Integer = oosCount()          ' how many oos do we have

        Dim ct(,) As String = {}        ' [cnt] [cProps]
        Dim p As Single = 0
        Dim wth As Single = 0           ' current door panel width

        ' The wall and base install combos must both read the same choice, so a unit mixing
        ' channel and clamps matches no branch.
        If IsDoor_and_LevInline() And optGlazedKD = "Complete Unit" And myform.cmbOptionTop.Text = "Open Top - No Header" _
                And myform.cmbOptionGL.Text = "3/8 Unit" And myform.cmbHingePivot.Text = "Hinge" And myform.cmbStdHeavy.Text = "Standard" _
                And myform.cmbHngPivModel.Text = "Washington / Square" And myform.cmbBackPlate.Text = "Full Plate" _
                And myform.cmbPanelInstallW.Text = "Hi Channel" And myform.cmbPanelInstallB.Text = "Hi Channel" And myform.txtDH.Text = frmPacific.txtUH.Text _
                And hasGTGhinge() = False And myform.ck3Hinge.Checked = False And myform.cmbHandle.Text = "8 C-Pull" Then
            p = LevelOpening()
            ' Every branch also rejects glass-to-glass hinges and a third hinge, and requires an
            ' "8 C-Pull" handle.
            ct = dbGetContracts(CInt(custNumb), 13, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf IsDoor_and_LevInline() And optGlazedKD = "Complete Unit" And myform.cmbOptionTop.Text = "Open Top - No Header" _
                And myform.cmbOptionGL.Text = "3/8 Unit" And myform.cmbHingePivot.Text = "Hinge" And myform.cmbStdHeavy.Text = "Standard" _
                And myform.cmbHngPivModel.Text = "Washington / Square" And myform.cmbBackPlate.Text = "Full Plate" _
                And myform.cmbPanelInstallW.Text = "Panel Clamps (fab)" And myform.cmbPanelInstallB.Text = "Panel Clamps (fab)" And myform.txtDH.Text = frmPacific.txtUH.Text _
                And hasGTGhinge() = False And myform.ck3Hinge.Checked = False And myform.cmbHandle.Text = "8 C-Pull" Then
            p = LevelOpening()
            ct = dbGetContracts(CInt(custNumb), 14, optHDColor, optGLColor)
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf IsDoor_and_LevInline() And optGlazedKD = "Complete Unit" And myform.cmbOptionTop.Text = "Open Top - No Header" _
                And myform.cmbOptionGL.Text = "3/8 Unit" And myform.cmbHingePivot.Text = "Hinge" And myform.cmbStdHeavy.Text = "Heavy Duty" _
                And myform.cmbHngPivModel.Text = "Lincoln / Square" And myform.cmbBackPlate.Text = "Short Plate" _
                And myform.cmbPanelInstallW.Text = "Hi Channel" And myform.cmbPanelInstallB.Text = "Hi Channel" And myform.txtDH.Text = frmPacific.txtUH.Text _
                And hasGTGhinge() = False And myform.ck3Hinge.Checked = False And myform.cmbHandle.Text = "8 C-Pull" Then
            p = LevelOpening()
            ct = dbGetContracts(CInt(custNumb), 19, optHDColor, optGLColor)   '[19]  [tblContract] Pacific_650FSP_DoorInline_wChannel  
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        ElseIf IsDoor_and_LevInline() And optGlazedKD = "Complete Unit" And myform.cmbOptionTop.Text = "Open Top - No Header" _
                And myform.cmbOptionGL.Text = "3/8 Unit" And myform.cmbHingePivot.Text = "Hinge" And myform.cmbStdHeavy.Text = "Heavy Duty" _
                And myform.cmbHngPivModel.Text = "Lincoln / Square" And myform.cmbBackPlate.Text = "Short Plate" _
                And myform.cmbPanelInstallW.Text = "Panel Clamps (fab)" And myform.cmbPanelInstallB.Text = "Panel Clamps (fab)" And myform.txtDH.Text = frmPacific.txtUH.Text _
                And hasGTGhinge() = False And myform.ck3Hinge.Checked = False And myform.cmbHandle.Text = "8 C-Pull" Then
            p = LevelOpening()
            ct = dbGetContracts(CInt(custNumb), 20, optHDColor, optGLColor)   '[20]  [tblContract] Pacific_650FSP_DoorInline_wClamps  
            For cnt As Integer = 0 To UBound(ct)        ' each contract
                If DoorPanel.pWidth = ct(cnt, 5) Then
                    If DoorPanel.pHeight = ct(cnt, 8) Then
                        If p >= dbl(ct(cnt, 6)) - dbl(ct(cnt, 12)) Then
                            If p <= dbl(ct(cnt, 6)) + dbl(ct(cnt, 11)) Then
                                Return priceWith_RIP_OOS(ct, cnt, RC, OC)
                            End If
                        End If
                    End If
                End If
            Next

        End If
        Return {0, 0}

    End Function

    ''' <summary>
    ''' The exclusion checks run before anything is added, so an excluded row returns {0, 0}.
    ''' lookupContract treats that as no price and may then try the AGM number.
    ''' </summary>
    Private Function priceWith_RIP_OOS(ByVal contracts As String(,), ByVal i As Integer, ByVal rip As Integer, ByVal oos As Integer) As Single()
        ' We want to adjust the price if we have contracts for rip board and oos
        Dim p As Single() = {0, 0}
        If rip > 0 Then
            ' A value of -1 in column 20 (rip) or column 21 (oos) means the row may not be used
            ' when the unit contains that item. When the count is 0, the flag is ignored.
            If dbl(contracts(i, 20)) = -1 Then Return {0, 0}        ' purchase excluded
        End If

        If oos > 0 Then
            If dbl(contracts(i, 21)) = -1 Then Return {0, 0}        ' purchase excluded
        End If

        If rip > 0 Then
            ' A non-negative per-item price is multiplied by the count and added. A price of 0
            ' keeps the row usable without adding a charge.
            If dbl(contracts(i, 20)) >= 0 Then p(0) += dbl(contracts(i, 20)) * rip
        End If

        If oos > 0 Then
            If dbl(contracts(i, 21)) >= 0 Then p(0) += dbl(contracts(i, 21)) * oos
        End If

        ' Column 13 is the base price. Example: base 400, rip price 15 with 2 rips, and oos price
        ' 20 with 1 oos give 400 + 30 + 20 = 450.
        p(0) += dbl(contracts(i, 13))
        ' Column 0 is the row ID returned for reference; its text is converted implicitly to
        ' Single.
        p(1) = contracts(i, 0)
        Return p
    End Function

    ''' <summary>
    ''' Uses the function name as an accumulator that starts at 0. An item counts once when either
    ''' its instruction or its section contains "rip" in any letter case.
    ''' </summary>
    Public Function ripCount() As Integer
        For s As Integer = 0 To unitBOM.BomItemCount - 1
            For p As Integer = 0 To unitBOM(s).ItemCount - 1
                If (unitBOM(s)(p).instruction.ToLower.Contains("rip") Or unitBOM(s)(p).section.ToLower.Contains("rip")) Then ripCount = ripCount + 1
            Next
        Next

    End Function
    ''' <summary>
    ''' Counts by exact part number with String.Equals, which is case-sensitive, so only TF-14OS and
    ''' TF-38OS qualify.
    ''' </summary>
    Public Function oosCount() As Integer
        ' we must cylcle thru the BOM and find all the OOS parts if any 
        For s As Integer = 0 To unitBOM.BomItemCount - 1
            For p As Integer = 0 To unitBOM(s).ItemCount - 1
                If (unitBOM(s)(p).Part.Equals("TF-14OS") Or unitBOM(s)(p).Part.Equals("TF-38OS")) Then oosCount = oosCount + 1
            Next
        Next
    End Function

    Public Function K_Count() As Integer
        ' we must cylcle thru the BOM and find all the K-62 parts if any 
        For s As Integer = 0 To unitBOM.BomItemCount - 1
            For p As Integer = 0 To unitBOM(s).ItemCount - 1
                ' Counts TF-38HC items. A result above zero makes every product routine return {0,
                ' 0} before reading contracts.
                If unitBOM(s)(p).Part.Equals("TF-38HC") Then K_Count = K_Count + 1
            Next
        Next
    End Function

#End Region
#End Region


    ''' <summary>
    ''' The customer takes the AGM contracts (customer -116) when its own give no price.
    ''' </summary>
    Public Function isAGM() As Boolean
        ' AndAlso keeps customer from being indexed when it is Nothing. The AGM column must
        ' convert to the text "1", so a value such as "True" gives False.
        Return customer IsNot Nothing AndAlso CStr(customer(mDataSQL.CustData.AGM)) = "1"
    End Function
    ''' <summary>
    ''' The customer's discount factor for the product being quoted (1 without a customer or factor).
    ''' </summary>
    Public Function CustDisc() As Single
        If customer Is Nothing Then Return 1
        ' Pacific's factor is the default, so any Product other than the three named also uses it.
        Dim f As mDataSQL.CustData = mDataSQL.CustData.pacific
        If Product = "Gulf" Then f = mDataSQL.CustData.gulf
        If Product = "Atlantic" Then f = mDataSQL.CustData.atlantic
        If Product = "Atl-Hybrid" Then f = mDataSQL.CustData.hybrid
        Dim d As Single = dbl(customer(f))
        ' A factor of zero or below falls back to 1, which keeps lookupContract from dividing by
        ' zero.
        Return IIf(d > 0, d, 1)
    End Function

End Module
