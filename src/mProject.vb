''' <summary>
''' Builds the "Project In Progress Material Report" from a two-dimensional string array of
''' projects. ProjectBOMData loads each project's BOM and expands every project into one row per BOM
''' item, adding remaining units and quantity needed. It then flattens those rows back into a string
''' array laid out by the pr columns, and Project_InProgress passes that array with matching headers
''' to mGlobal.ShowReport. Two helper functions map project statuses between enum values and display
''' labels.
''' </summary>
Module mProject
    ''' <summary>
    ''' Column indexes 0 to 15, shared by the incoming Projects array, the output array and the
    ''' header order in Project_InProgress.
    ''' </summary>
    Public Enum pr
        ID
        status
        qtyMade
        serial
        customer
        projectName
        colors
        projectQty
        created
        item
        desc
        itemQty
        uom
        nsid
        remaining
        needed
    End Enum
    ''' <summary>
    ''' The first four values are 0 to 3; requote and Lost are set to 5 and 10.
    ''' </summary>
    Public Enum proStatuses
        bidding
        contracted
        inProgress
        complete
        requote = 5
        Lost = 10
    End Enum
    ''' <summary>
    ''' Requote and Lost both display as "Closed", and any other value returns an empty string.
    ''' </summary>
    Public Function proStatus_toString(ByVal status As proStatuses) As String
        Select Case status
            Case proStatuses.bidding
                Return "Bidding"
            Case proStatuses.contracted
                Return "Awarded"
            Case proStatuses.inProgress
                Return "In Progress"
            Case proStatuses.complete
                Return "Complete"
            Case proStatuses.requote
                Return "Closed"
            Case proStatuses.Lost
                Return "Closed"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' This is not an exact inverse of proStatus_toString: "Closed" maps only to requote, never to
    ''' Lost. "All" and "All Open" both return -1, and unknown text returns 0, the same value as
    ''' bidding.
    ''' </summary>
    Public Function proStatus(ByVal status As String) As Integer
        Select Case status
            Case "Bidding"
                Return proStatuses.bidding
            Case "Awarded"
                Return proStatuses.contracted
            Case "In Progress"
                Return proStatuses.inProgress
            Case "Complete"
                Return proStatuses.complete
            Case "Closed"
                Return proStatuses.requote
            Case "All"
                Return -1
            Case "All Open"
                Return -1
            Case Else
                Return 0
        End Select
    End Function
    Public Sub Project_InProgress(ByVal Projects(,) As String)
        Dim wTitle As String = "Project In Progress Material Report"
        ' The sixteen header entries follow the pr enum order, so they must change together with
        ' it.
        Dim wHeaders As String = "$ID_50,$Status_80,Qty Made_40,$Serial_70,$Customer_150,"
        wHeaders &= "$Project Name_125,$Colors_250,Project Qty_40,Created_100,$Item_150,$Description_200,"
        wHeaders &= "Item Qty_60,$UOM_50,NSID_70,Remaining Units_60,Qty Needed_80"
        Dim wAry As String(,) = ProjectBOMData(Projects)
        mGlobal.ShowReport(wTitle, wHeaders, wAry)
    End Sub
    Private Function ProjectBOMData(ByVal Projects(,) As String) As String(,)
        Dim wProject As mProject.mData
        Dim wProjects As New List(Of mProject.mData)
        Dim wAry As String(,)
        For w = 0 To Projects.GetUpperBound(0)
            ' Column 3 is pr.serial, so each BOM is looked up by the project's serial.
            Dim wBom As mGlobal.qeBOM = mGlobal.loadBOM(Projects(w, 3))
            ' A project whose BOM does not load adds no rows.
            If wBom Is Nothing Then Continue For
            ' The outer loop walks each BOM group and the inner loop walks the items in that
            ' group, giving one row per item.
            For y = 0 To wBom.BomItemCount - 1
                For z = 0 To wBom(y).ItemCount - 1
                    wProject = New mProject.mData
                    wProject.ID = Projects(w, pr.ID)
                    wProject.status = Projects(w, pr.status)
                    ' These string cells are converted implicitly to Integer, and the converted
                    ' numbers are then used in the calculations below.
                    wProject.qtyMade = Projects(w, pr.qtyMade)
                    wProject.serial = Projects(w, pr.serial)
                    wProject.customer = Projects(w, pr.customer)
                    wProject.projectName = Projects(w, pr.projectName)
                    wProject.colors = Projects(w, pr.colors)
                    wProject.projectQty = Projects(w, pr.projectQty)
                    wProject.created = Projects(w, pr.created)
                    wProject.item = wBom(y).Item(z).Part
                    wProject.desc = wBom(y).Item(z).Desc
                    wProject.itemQty = wBom(y).Item(z).Qty
                    wProject.uom = wBom(y).Item(z).Uom
                    wProject.nsid = wBom(y).Item(z).internalId
                    ' For example, projectQty 10 with qtyMade 4 gives remaining 6, while qtyMade
                    ' 12 would give -2 before the next line clamps it to 0.
                    wProject.remaining = wProject.projectQty - wProject.qtyMade
                    If wProject.qtyMade > wProject.projectQty Then wProject.remaining = 0
                    ' For example, with remaining 6 and itemQty 2.5, needed is 15, rounded to two
                    ' decimals.
                    wProject.needed = Math.Round(wProject.remaining * wProject.itemQty, 2)

                    wProjects.Add(wProject)
                Next
            Next
        Next
        ' Second bound 15 gives the sixteen pr columns, with one output row per collected item.
        ReDim wAry(wProjects.Count - 1, 15)
        For w = 0 To wProjects.Count - 1
            ' Each field is written back as a string at its pr column, so numeric fields become
            ' text here.
            wAry(w, pr.ID) = wProjects(w).ID
            wAry(w, pr.status) = wProjects(w).status
            wAry(w, pr.qtyMade) = wProjects(w).qtyMade
            wAry(w, pr.serial) = wProjects(w).serial
            wAry(w, pr.customer) = wProjects(w).customer
            wAry(w, pr.projectName) = wProjects(w).projectName
            wAry(w, pr.colors) = wProjects(w).colors
            wAry(w, pr.projectQty) = wProjects(w).projectQty
            wAry(w, pr.created) = wProjects(w).created
            wAry(w, pr.item) = wProjects(w).item
            wAry(w, pr.desc) = wProjects(w).desc
            wAry(w, pr.itemQty) = wProjects(w).itemQty
            wAry(w, pr.uom) = wProjects(w).uom
            wAry(w, pr.nsid) = wProjects(w).nsid
            wAry(w, pr.remaining) = wProjects(w).remaining
            wAry(w, pr.needed) = wProjects(w).needed
        Next
        Return wAry
    End Function

    ''' <summary>
    ''' Holds one report row, with a field for each pr column.
    ''' </summary>
    Structure mData
        Public ID As String
        Public status As String
        Public qtyMade As Integer 'pr.qtyMade
        Public serial As String
        Public customer As String
        Public projectName As String
        Public colors As String
        Public projectQty As Integer 'pr.projectQty
        Public created As String
        Public item As String
        Public desc As String
        Public itemQty As Single
        Public uom As String
        Public nsid As Integer
        Public remaining As Integer 'pr.remaining
        Public needed As Single 'pr.needed
    End Structure
End Module
