''' <summary>
''' Converts between integer codes and display labels for two status schemes, classifies scanned
''' barcodes by their first two characters, and keeps a set of shared filter values. Each status
''' scheme is a pair of functions meant to round-trip: labels map to codes and back, while unknown
''' codes or labels fall back to a default. The barcode helpers all test the same four prefixes,
''' "QL", "QD", "QM" and "QR", so a new prefix has to be added to each of them.
''' </summary>
Module mBELRATO

    ''' <summary>
    ''' As Public module fields, these have one copy that every caller shares; they start at -1 and
    ''' empty strings.
    ''' </summary>
    Public frmBELRATO_items_Range As Integer = -1
    Public frmBELRATO_items_Status As String = ""
    Public frmBELRATO_Events_dt1 As String = ""
    Public frmBELRATO_Events_dt2 As String = ""
    Public frmBELRATO_Events_sEvent As String = ""

    ''' <summary>
    ''' Out-of-range codes share the default label, so 7 becomes "Proceed" and then 0 after
    ''' belratoOrdStatus_toInt.
    ''' </summary>
    Public Function belratoOrdStatus_ToString(ByVal status As Integer) As String
        Select Case status
            Case 0
                Return "Proceed" '<--- default status
            Case 1
                Return "Hold"
            Case 2
                Return "Cancel"
            Case Else
                Return "Proceed"
        End Select
    End Function
    ''' <summary>
    ''' Unknown labels become 0 ("Proceed"), so labels must match belratoOrdStatus_ToString exactly.
    ''' </summary>
    Public Function belratoOrdStatus_toInt(ByVal status As String) As Integer
        Select Case status
            Case "Proceed"
                Return 0
            Case "Hold"
                Return 1
            Case "Cancel"
                Return 2
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Codes outside 0 to 4 collapse the same way, so 9 becomes "REVIEW" and then 0.
    ''' </summary>
    Public Function belratoStatus_ToString(ByVal status As Integer) As String
        Select Case status
            Case 0
                Return "REVIEW"
            Case 1
                Return "Ordered"
            Case 2
                Return "Queued"
            Case 3
                Return "Processing"
            Case 4
                Return "Complete"
            Case Else
                Return "REVIEW"
        End Select
    End Function
    ''' <summary>
    ''' "Open" maps to -1, which belratoStatus_ToString has no case for, so it comes back as "REVIEW".
    ''' Any other unknown label also becomes 0.
    ''' </summary>
    Public Function belratoStatus_toInt(ByVal status As String) As Integer
        Select Case status
            Case "Open"
                Return -1
            Case "REVIEW"
                Return 0
            Case "Ordered"
                Return 1
            Case "Queued"
                Return 2
            Case "Processing"
                Return 3
            Case "Complete"
                Return 4
            Case Else
                Return 0
        End Select
    End Function


    ''' <summary>
    ''' No prefix maps to Admin, so BC_toType never returns it.
    ''' </summary>
    Public Enum BC_Types
        Basic = 0
        Rack = 1
        Dept = 2
        Mach = 3
        User = 4
        Admin = 5
    End Enum

    Public Function BC_toType(ByVal l As String) As BC_Types
        ' The prefix match is case-sensitive, so "ql12" is Basic.
        Select Case Left(l, 2)
            Case "QL" : Return BC_Types.Rack
            Case "QD" : Return BC_Types.Dept
            Case "QM" : Return BC_Types.Mach
            Case "QR" : Return BC_Types.User
            Case Else : Return BC_Types.Basic
        End Select
    End Function

    Public Function BC_Type(ByVal l As String) As String

        ' An unknown prefix gives an empty string here, where BC_toType gives Basic.
        Select Case Left(l, 2)
            Case "QL" : Return "Rack"
            Case "QD" : Return "Department"
            Case "QM" : Return "Machine"
            Case "QR" : Return "User Credentials"
            Case Else : Return ""
        End Select
    End Function
    Public Function CleanBC(ByVal BC As String) As String

        If _Left(BC, 2) = "QL" Then
            ' Mid from position 3 drops the prefix, so "QLa12 " becomes "A12".
            Return Mid(BC, 3).Trim.ToUpper
        ElseIf _Left(BC, 2) = "QD" Then
            Return Mid(BC, 3).Trim.ToUpper
        ElseIf _Left(BC, 2) = "QM" Then
            Return Mid(BC, 3).Trim.ToUpper
        ElseIf _Left(BC, 2) = "QR" Then
            Return Mid(BC, 3).Trim.ToUpper
        Else
            ' Unprefixed barcodes are uppercased but not trimmed, so " x1" stays " X1".
            Return BC.ToUpper

        End If

    End Function
End Module
