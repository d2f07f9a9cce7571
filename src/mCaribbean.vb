Module mCaribbean
    ''' <summary>
    ''' Door mounting; the values are frmCaribbean/frmCarHybrid cmbDoor indexes.
    ''' </summary>
    Public Enum CarDoorOpts
        JambMount
        WallMount
    End Enum
    Public CarDoorOpt As CarDoorOpts
    ''' <summary>
    ''' cmbColor and cmbGlass indexes of frmCaribbean.
    ''' </summary>
    Public CarColorOpt As Integer
    Public CarGlassOpt As Integer
    ''' <summary>
    ''' A third hinge at mid height of the door.
    ''' </summary>
    Public Car3Hinges As Boolean

    ''' <summary>
    ''' The door hinges on the side away from the handle: handle left gives iDoorRight, handle
    ''' right gives iDoorLeft, anything else iTransom (0).
    ''' </summary>
    Public Function CarDoorHingeLoc() As m3dPanel.iLoc
        If mPacific.optHandleLocation = m3dPanel.iLoc.iLeft Then Return m3dPanel.iLoc.iDoorRight
        If mPacific.optHandleLocation = m3dPanel.iLoc.iRight Then Return m3dPanel.iLoc.iDoorLeft
        Return m3dPanel.iLoc.iTransom
    End Function
End Module
