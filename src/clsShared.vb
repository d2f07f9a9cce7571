''' <summary>
''' Item positions of frmHingeSelection's combos: cmbType (hinge types, then the two pivots) and
''' cmbHinge for each type, in the order the form adds them.
''' </summary>
Public Class clsShared
    Public Enum hingetypeCmb
        StdGTW = 0
        HDGTW = 1
        StdPivot = 2
        HDPivot = 3
    End Enum
    Public Enum gtgHingeTypeCmb
        stdGTG = 0
        HDGTG = 1
        StdPivot = 2
        HDPivot = 3
    End Enum
    Public Enum stdGTW
        WASQFP = 0
        WASQSP
        WASQOP
        WASQHB
        WABVHB
        WABVOP
        Geneva
        Pinnacle
    End Enum
    Public Enum HDGTW
        LCSQFP = 0
        LCSQSP
        LCSQOP
        LCSQJM
        LCBVHB
        Maxum
        Vienna
    End Enum
    Public Enum StdPivot
        RVBV = 0
        ELBV
        Prima
    End Enum
    Public Enum HDPivot
        RVSQ = 0
        RVBEV
        Signature
    End Enum
End Class
