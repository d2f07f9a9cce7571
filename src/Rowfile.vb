''' <summary>
''' Builds one fixed-column text record for a glass piece and, when a shape code is set, a shape
''' block after it, from values handed to the constructor. Every value is kept as a String, and the
''' getters reformat on each read: pad for counts, Decm for dimensions and ddMMyyyy for DUE, so a
''' read can differ from what was passed in. ROWSTRING calls Translate on every read. Translate lays
''' the getters' output into a blank-filled buffer at set offsets and, when SHAPE is anything but
''' "0", appends the text built by SHAPELINE. SHAPELINE reads the same properties, so every property
''' should be filled before ROWSTRING is read.
''' </summary>
Public Class RowFile
    ''' <summary>
    ''' Date and Integer arguments are assigned to String properties through implicit conversion.
    ''' ORDERED and DUE therefore become date text in the current culture, and QTYNUM and INDEX
    ''' become their digits.
    ''' </summary>
    Public Sub New(SER As String,
                   ITEMS As String,
                   ITEM As String,
                   Branch As String,
                   RUSHNOTE As String,
                   DFINOTE As String,
                   ORDERED As Date,
                   DUE As Date,
                   QTY As String,
                   QTYNUM As Integer,
                   GLASS As String,
                   BASE As String,
                   LEFT As String,
                   RIGHT As String,
                   TOP As String,
                   S1 As String,
                   S2 As String,
                   SHAPE As String,
                   PROCESS As String,
                   EDGEWORK As String,
                   GLASSID As String,
                   INDEX As Integer)

        ' Each parameter shares its name with a property, and VB names are case-insensitive. The
        ' bare name is the parameter, and Me. selects the property setter, which is where Decm and
        ' the conversions are applied; no setter reads another field, so the order of these lines
        ' does not matter.
        Me.SER = SER
        Me.ITEMS = ITEMS
        Me.ITEM = ITEM
        Me.BRANCH = Branch
        Me.RUSHNOTE = RUSHNOTE
        Me.DFINOTE = DFINOTE
        ' ORDERED keeps the converted date text, and its getter returns it unchanged, so its
        ' layout follows the culture in effect at construction.
        Me.ORDERED = ORDERED
        ' DUE is stored as date text and parsed back by CDate on every read, so that parse uses
        ' the culture current at the time of the read.
        Me.DUE = DUE
        Me.QTY = QTY
        Me.QTYNUM = QTYNUM
        Me.GLASS = GLASS
        Me.BASE = BASE
        Me.LEFT = LEFT
        Me.RIGHT = RIGHT
        Me.TOP = TOP
        Me.S1 = S1
        Me.S2 = S2
        Me.SHAPE = SHAPE
        Me.PROCESS = PROCESS
        Me.EDGEWORK = EDGEWORK
        Me.GLASSID = GLASSID
        Me.INDEX = INDEX
  End Sub

#Region "Properties"
    Public Property SER As String
        Get
            Return nSER
        End Get
        Set(value As String)
            nSER = value
        End Set
    End Property
    ''' <summary>
    ''' ITEMS and ITEM are stored raw and passed through pad with width 2 on each read. GLASS_ID_qty
    ''' uses the raw nITEM, while GLASS_ID_Itm and the shape code use the padded form.
    ''' </summary>
    Public Property ITEMS As String
        Get
            Return pad(nITEMs, 2)
        End Get
        Set(value As String)
            nITEMs = value
        End Set
    End Property
    Public Property ITEM As String
        Get
            Return pad(nITEM, 2)
        End Get
        Set(value As String)
            nITEM = value
        End Set
    End Property
    Public Property BRANCH As String
        Get
            Return nBranch
        End Get
        Set(value As String)
            nBranch = value
        End Set
    End Property
    Public Property RUSHNOTE As String
        Get
            Return nRUSHNOTE
        End Get
        Set(value As String)
            nRUSHNOTE = value
        End Set
    End Property
    Public Property DFINOTE As String
        Get
            Return nDFINOTE
        End Get
        Set(value As String)
            nDFINOTE = value
        End Set
    End Property
    Public Property ORDERED As String
        Get
            Return nORDERED
        End Get
        Set(value As String)
            nORDERED = value
        End Set
    End Property
    ''' <summary>
    ''' Reads back as eight characters, day then month then four-digit year, with no separators.
    ''' Translate places it at offset 211, which leaves 19 columns before the next field.
    ''' </summary>
    Public Property DUE As String
        Get
            Return Format(CDate(nDUE), "ddMMyyyy")
        End Get
        Set(value As String)
            nDUE = value
        End Set
    End Property
    ''' <summary>
    ''' QTY and QTYNUM both pass through pad with width 2. Translate prints them as QTY {QTYNUM} OF
    ''' {QTY}, so QTYNUM comes first in the text.
    ''' </summary>
    Public Property QTY As String
        Get
            Return pad(nQTY, 2)
        End Get
        Set(value As String)
            nQTY = value
        End Set
    End Property
    Public Property QTYNUM As String
        Get
            Return pad(nQTYNUM, 2)
        End Get
        Set(value As String)
            nQTYNUM = value
        End Set
    End Property
    Public Property GLASS As String
        Get
            Return nGLASS
        End Get
        Set(value As String)
            nGLASS = value
        End Set
    End Property
    ''' <summary>
    ''' Takes the first two characters of the glass text. Strings.Left returns the whole string when
    ''' it is shorter and an empty string for Nothing. SHAPELINE matches the result against 12, 38,
    ''' 36 and 14, and any other text takes the default branch.
    ''' </summary>
    Public ReadOnly Property THICKNESS As String
        Get
            Return Strings.Left(nGLASS, 2)
        End Get
    End Property
    ''' <summary>
    ''' Dimensions run through Decm when stored and again when read, so every read applies Decm to
    ''' text that is already Decm output. SHAPELINE converts these getter results to Double.
    ''' </summary>
    Public Property BASE As String
        Get
            Return Decm(nBASE)
        End Get
        Set(value As String)
            nBASE = Decm(value)
        End Set
    End Property
    Public Property LEFT As String
        Get
            Return Decm(nLEFT)
        End Get
        Set(value As String)
            nLEFT = Decm(value)
        End Set
    End Property
    Public Property RIGHT As String
        Get
            Return Decm(nRIGHT)
        End Get
        Set(value As String)
            nRIGHT = Decm(value)
        End Set
    End Property
    Public Property TOP As String
        Get
            Return Decm(nTOP)
        End Get
        Set(value As String)
            nTOP = Decm(value)
        End Set
    End Property
    Public Property S1 As String
        Get
            Return Decm(nS1)
        End Get
        Set(value As String)
            nS1 = Decm(value)
        End Set
    End Property
    Public Property S2 As String
        Get
            Return Decm(nS2)
        End Get
        Set(value As String)
            nS2 = Decm(value)
        End Set
    End Property
    Public Property SHAPE As String
        Get
            Return nSHAPE
        End Get
        Set(value As String)
            nSHAPE = value
        End Set
    End Property
    Public Property PROCESS As String
        Get
            Return nPROCESS
        End Get
        Set(value As String)
            nPROCESS = value
        End Set
    End Property
    Public Property EDGEWORK As String
        Get
            Return nEDGEWORK
        End Get
        Set(value As String)
            nEDGEWORK = value
        End Set
    End Property
    Public Property GLASSID As String
        Get
            Return nGLASSID
        End Get
        Set(value As String)
            nGLASSID = value
        End Set
    End Property
    ''' <summary>
    ''' Joins SER, a dash and ITEM through pad. Translate writes it at offset 70, which leaves 12
    ''' columns before offset 82.
    ''' </summary>
    Public ReadOnly Property GLASS_ID_Itm As String
        Get
            Return $"{nSER}-{pad(nITEM, 2)}"
        End Get
    End Property
    ''' <summary>
    ''' Joins the raw SER, ITEM and QTYNUM fields, unpadded, as SER-ITEM.QTYNUM. Only ids longer
    ''' than 12 characters go through _Right with 12; for example, SER 12345, ITEM 3 and QTYNUM 7
    ''' give 12345-3.7, which has 9 characters and is returned as is. Twelve is the gap between
    ''' offsets 82 and 94, where Dev mode writes this value.
    ''' </summary>
    Public ReadOnly Property GLASS_ID_qty As String
        Get
            Dim id As String = $"{nSER}-{nITEM}.{nQTYNUM}"
            If Len(id) > 12 Then
                Return _Right(id, 12)
            Else
                Return id
            End If
        End Get
    End Property
    ''' <summary>
    ''' Held as text and turned back into an Integer by CInt on each read. Translate passes the
    ''' Integer to Insert, whose Integer overload writes its decimal digits.
    ''' </summary>
    Public Property INDEX As Integer
        Get
            Return CInt(nIndex)
        End Get
        Set(value As Integer)
            nIndex = CStr(value)
        End Set
    End Property
    ''' <summary>
    ''' Recomputed on every read with nothing cached, so a change to any property shows in the next
    ''' ROWSTRING.
    ''' </summary>
    Public ReadOnly Property ROWSTRING As String
        Get
            Return Translate()
        End Get
    End Property
#End Region

#Region "Variable"
    Private nROWSTRING As String
    ''' <summary>
    ''' Every backing field holds text. Numeric and date arguments are converted when assigned, and
    ''' the getters above reshape the text on each read.
    ''' </summary>
    Private nSER As String
    Private nITEMs As String
    Private nITEM As String
    Private nBranch As String
    Private nRUSHNOTE As String
    Private nDFINOTE As String
    Private nORDERED As String
    Private nDUE As String
    Private nQTY As String
    Private nQTYNUM As String
    Private nGLASS As String
    Private nBASE As String
    Private nLEFT As String
    Private nRIGHT As String
    Private nTOP As String
    Private nS1 As String
    Private nS2 As String
    Private nSHAPE As String
    Private nPROCESS As String
    Private nEDGEWORK As String
    Private nGLASSID As String
    Private nIndex As String
#End Region

    ''' <summary>
    ''' Builds the record with StringBuilder.Insert, which shifts later text right instead of
    ''' overwriting it. Because the offsets rise in order, each value starts at its offset in the
    ''' current buffer. A value longer than the gap to the next offset is split by the next insert:
    ''' a 10-character BASE at 134 would have LEFT inserted after its eighth character.
    ''' </summary>
    Private Function Translate() As String
        Dim blankchar As Char = " "
        ' The 1013 blanks give every offset up to 878 a place to land. The 1013 passed to the
        ' builder is only an initial capacity, and the builder grows as inserts add text.
        Dim Spaces As String = New String(blankchar, 1013)
        Dim ts As New System.Text.StringBuilder("")
        Dim ms As New System.Text.StringBuilder(Spaces, 1013)
        Dim shp As String = ""

        ' Any SHAPE other than exactly "0" counts as shaped, including an empty or unlisted code.
        ' A shaped row gets eight # at offset 94 and later a shape block.
        If SHAPE <> "0" Then
            shp = "########"
        End If

        ' Offset 1 leaves a blank at offset 0, which the final Trim removes, so when GLASS is not
        ' empty each field ends up one column left of its offset. When GLASS is empty, Trim also
        ' removes the blanks up to INDEX, and the whole row shifts further left.
        ms = ms.Insert(1, GLASS)
        ms = ms.Insert(65, INDEX)
        ' Both branches write GLASS_ID_Itm at 70. Only the id at 82 differs: Dev writes the
        ' computed GLASS_ID_qty, and otherwise the GLASSID passed in is written.
        If Dev = True Then
            ms = ms.Insert(70, GLASS_ID_Itm)
            ms = ms.Insert(82, GLASS_ID_qty)
        Else
            ms = ms.Insert(70, GLASS_ID_Itm)
            ms = ms.Insert(82, GLASSID)
        End If
        ms = ms.Insert(94, shp)
        ' EDGEWORK must equal PALL exactly, case included, for 1/8 to be written. SHAPELINE uses
        ' the same test to choose a nonzero EW.
        If EDGEWORK = "PALL" Then
            ms = ms.Insert(106, "1/8")
        Else
            ms = ms.Insert(106, "0")
        End If

        ' Or evaluates all three Contains calls, each case-sensitive and matching anywhere in the
        ' text, so NI, SP or BU in any position writes N at 117. GLASS must not be Nothing,
        ' because calling Contains on Nothing throws.
        If GLASS.Contains("NI") Or GLASS.Contains("SP") Or GLASS.Contains("BU") Then
            ms = ms.Insert(117, "N")
        Else
            ms = ms.Insert(117, "Y")
        End If


        ' The Integer overload writes the digit 1 at offset 118, directly after the Y or N at 117.
        ms = ms.Insert(118, 1)
        ' BASE has 8 columns before LEFT at 142, and LEFT then has 16 columns before DFINOTE at
        ' 158.
        ms = ms.Insert(134, BASE)
        ms = ms.Insert(142, LEFT)
        ' DFINOTE has 32 columns, but the literal 1 at 190 and DUE at 211 leave only 21 and 19
        ' columns after them.
        ms = ms.Insert(158, DFINOTE)
        ms = ms.Insert(190, "1")
        ms = ms.Insert(211, DUE)
        ' GLASSID is written a second time here. From 230 onward each field has 32 columns, except
        ' NOTE10, which has 72 before NOTE11 at 590.
        ms = ms.Insert(230, GLASSID)
        ms = ms.Insert(262, BRANCH)
        ms = ms.Insert(294, $"QTY {QTYNUM} OF {QTY}")
        ms = ms.Insert(326, RUSHNOTE)
        ms = ms.Insert(358, PROCESS)
        ms = ms.Insert(390, EDGEWORK)
        ' ORDERED writes the culture-formatted date text saved at construction, unlike DUE, which
        ' is reformatted on each read.
        ms = ms.Insert(422, ORDERED)
        ms = ms.Insert(454, "True")
        ms = ms.Insert(486, $"ITEM {ITEM} OF {ITEMS}")
        ' NOTE10 to NOTE20 are literal labels, not properties, so these columns hold the same text
        ' on every row.
        ms = ms.Insert(518, "NOTE10")
        ms = ms.Insert(590, "NOTE11")
        ms = ms.Insert(622, "NOTE12")
        ms = ms.Insert(654, "NOTE13")
        ms = ms.Insert(686, "NOTE14")
        ms = ms.Insert(718, "NOTE15")
        ms = ms.Insert(750, "NOTE16")
        ms = ms.Insert(782, "NOTE17")
        ms = ms.Insert(814, "NOTE18")
        ms = ms.Insert(846, "NOTE19")
        ms = ms.Insert(878, "NOTE20")
        ' Trim drops the blank at offset 0 and every trailing blank, so the line ends at the last
        ' character of NOTE20. When GLASS is not empty, GLASS starts at output column 0 and INDEX
        ' at column 64.
        ts = ts.Append(ms.ToString.Trim)
        ' This uses the same test as the # marker, so the marker and the shape block always appear
        ' together.
        If SHAPE <> "0" Then
            ' The shape code is SER followed directly by the padded ITEM, with no separator, and
            ' it starts the last line of the block.
            Dim Newshapecode As String = SER & ITEM
            ' AppendLine() ends the record line. Trim strips the block's final newline and
            ' AppendLine adds one back, so a shaped result ends in a newline and an unshaped one
            ' does not. An unlisted code gives empty text, which leaves two newlines after the
            ' record.
            ts = ts.AppendLine()
            ts = ts.AppendLine(SHAPELINE(SHAPE, Newshapecode, THICKNESS).Trim)
        End If
        Return ts.ToString
    End Function

    ''' <summary>
    ''' Builds a block: a header line with the shape code and a count, the dimension lines,
    ''' sometimes an ELAB: AT line, then a trailer of the shape code and four values, each -1 or EL.
    ''' In every case the header count equals the number of dimension lines, not counting the ELAB
    ''' line or the trailer.
    ''' </summary>
    Private Function SHAPELINE(shapecode As String, Newshapecode As String, thicknessCode As String) As String
        Dim value As String = ""
        Dim sts As New System.Text.StringBuilder("")
        Dim EL As Double = 0
        Dim EW As Double = 0
        ' All six dimensions are converted to Double before the Select, through implicit
        ' conversion in the current culture. Each must hold numeric text even when the chosen
        ' shape does not print it, because empty or non-numeric text makes the conversion throw.
        Dim _BASE As Double = BASE
        Dim _LEFT As Double = LEFT
        Dim _RIGHT As Double = RIGHT
        Dim _TOP As Double = TOP
        Dim _S1 As Double = S1
        Dim _S2 As Double = S2
        ' EW is 0.125 only for PALL edgework and 0 otherwise. EL depends only on thickness: 2 for
        ' 12, 1.5 for 38, 1 for 36 or 14, and 2 for anything else. For example, PALL with glass
        ' text starting 38 gives EL 1.5 and EW 0.125.
        If EDGEWORK = "PALL" Then
            If thicknessCode = "12" Then
                EL = 2
                EW = 0.125
            ElseIf thicknessCode = "38" Then
                EL = 1.5
                EW = 0.125
            ElseIf thicknessCode = "36" Then
                EL = 1
                EW = 0.125
            ElseIf thicknessCode = "14" Then
                EL = 1
                EW = 0.125
            Else
                EL = 2
                EW = 0.125
            End If
        Else
            If thicknessCode = "12" Then
                EL = 2
                EW = 0
            ElseIf thicknessCode = "38" Then
                EL = 1.5
                EW = 0
            ElseIf thicknessCode = "36" Then
                EL = 1
                EW = 0
            ElseIf thicknessCode = "14" Then
                EL = 1
                EW = 0
            Else
                EL = 2
                EW = 0
            End If
        End If
        ' The Select reads the SHAPE property. Each case adds EW, or EW/2 in a few, to some
        ' dimensions and prints them under that shape's labels. Which property feeds which label
        ' differs by case; in 069, LEFT prints as W1 and RIGHT as H. Values print through
        ' Double.ToString, so decimals follow the current culture.
        Select Case SHAPE
            ' Case "0" writes nothing, and Translate never calls here with a SHAPE of 0.
            Case "0"
            ' Example with PALL and thickness 12: a BASE reading as 24.5 prints as W 24.625 in a
            ' culture using a point, and the ELAB line reads ELAB: AT 2. TOP, S1 and S2 are not
            ' printed.
            Case "060"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW)
                _TOP = _TOP
                _S1 = _S1
                _S2 = _S2
                sts = sts.AppendLine($"{SHAPE} 3")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("H1 " & _RIGHT.ToString)
                sts = sts.AppendLine("ELAB: AT " & EL.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 -1 -1 -1")
            ' 061 widens three sides by EW and puts EL in the second and fourth trailer slots;
            ' with EL 1.5 the trailer is the code followed by -1 1.5 -1 1.5.
            Case "061"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW)
                sts = sts.AppendLine($"{SHAPE} 3")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("W1 " & _RIGHT.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " -1 " & EL.ToString)
            ' 062 widens only BASE and LEFT, and W1 and W2 print RIGHT and TOP unchanged; 065
            ' below builds the same lines under its own code.
            Case "062"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                sts = sts.AppendLine($"{SHAPE} 4")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("W1 " & _RIGHT.ToString)
                sts = sts.AppendLine("W2 " & _TOP.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " -1 " & EL.ToString)
            ' 063 and 064 build identical lines and differ only in the code in the header.
            Case "063"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                sts = sts.AppendLine($"{SHAPE} 3")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("W1 " & _RIGHT.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " -1 " & EL.ToString)
            Case "064"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                sts = sts.AppendLine($"{SHAPE} 3")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("W1 " & _RIGHT.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " -1 " & EL.ToString)
            Case "065"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                sts = sts.AppendLine($"{SHAPE} 4")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("W1 " & _RIGHT.ToString)
                sts = sts.AppendLine("W2 " & _TOP.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " -1 " & EL.ToString)
            ' All four sides get the same EW here, so the comparison sees the same order as the
            ' raw values. With EL 2, H 40 over H1 25 and W 30 over W1 20 gives the trailer -1 -1 2
            ' 2. If either test fails, as with equal widths, the ELAB line is written and all four
            ' trailer slots are -1.
            Case "069"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW)
                _TOP = _TOP + (EW)
                sts = sts.AppendLine($"{SHAPE} 4")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("W1 " & _LEFT.ToString)
                sts = sts.AppendLine("H " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                If _RIGHT > _TOP And _BASE > _LEFT Then
                    sts = sts.AppendLine($"{Newshapecode}" & " -1 -1 " & EL.ToString & " " & EL.ToString)
                Else
                    sts = sts.AppendLine("ELAB: AT " & EL.ToString)
                    sts = sts.AppendLine($"{Newshapecode}" & " -1 -1 -1 -1")
                End If

            ' 070, and 071 after it, repeat 069 line for line except for the header code.
            Case "070"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW)
                _TOP = _TOP + (EW)
                sts = sts.AppendLine($"{SHAPE} 4")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("W1 " & _LEFT.ToString)
                sts = sts.AppendLine("H " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                If _RIGHT > _TOP And _BASE > _LEFT Then
                    sts = sts.AppendLine($"{Newshapecode}" & " -1 -1 " & EL.ToString & " " & EL.ToString)
                Else
                    sts = sts.AppendLine("ELAB: AT " & EL.ToString)
                    sts = sts.AppendLine($"{Newshapecode}" & " -1 -1 -1 -1")
                End If
            Case "071"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW)
                _TOP = _TOP + (EW)
                sts = sts.AppendLine($"{SHAPE} 4")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("W1 " & _LEFT.ToString)
                sts = sts.AppendLine("H " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                If _RIGHT > _TOP And _BASE > _LEFT Then
                    sts = sts.AppendLine($"{Newshapecode}" & " -1 -1 " & EL.ToString & " " & EL.ToString)
                Else
                    sts = sts.AppendLine("ELAB: AT " & EL.ToString)
                    sts = sts.AppendLine($"{Newshapecode}" & " -1 -1 -1 -1")
                End If
            ' Both differences must be nonzero for EL to go in trailer slots two and three. Since
            ' all four sides got the same EW, LEFT equal to TOP or BASE equal to RIGHT falls to
            ' the ELAB form.
            Case "073"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW)
                _TOP = _TOP + (EW)
                sts = sts.AppendLine($"{SHAPE} 4")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("W1 " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                If _LEFT - _TOP <> 0 And _BASE - _RIGHT <> 0 Then
                    sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " " & EL.ToString & " -1")
                Else
                    sts = sts.AppendLine("ELAB: AT " & EL.ToString)
                    sts = sts.AppendLine($"{Newshapecode}" & " -1 -1 -1 -1")
                End If


            ' S1 gains EW, but TOP prints raw as W1; EL fills the last three trailer slots.
            Case "075"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW)
                _S1 = _S1 + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("H1 " & _RIGHT.ToString)
                sts = sts.AppendLine("W1 " & _TOP.ToString)
                sts = sts.AppendLine("W2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " " & EL.ToString & " " & EL.ToString)
            ' 076 widens TOP rather than RIGHT, so W1 prints RIGHT raw and W2 prints the widened
            ' TOP.
            Case "076"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _TOP = _TOP + (EW)
                sts = sts.AppendLine($"{SHAPE} 4")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("W1 " & _RIGHT.ToString)
                sts = sts.AppendLine("W2 " & _TOP.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " -1 " & EL.ToString)
            ' 078 through 081 share one layout: BASE, TOP and S1 are widened, LEFT and RIGHT print
            ' raw as W1 and W2, and EL fills the last three trailer slots.
            Case "078"
                _BASE = _BASE + (EW)
                _TOP = _TOP + (EW)
                _S1 = _S1 + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("W1 " & _LEFT.ToString)
                sts = sts.AppendLine("W2 " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                sts = sts.AppendLine("H2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " " & EL.ToString & " " & EL.ToString)
            Case "079"
                _BASE = _BASE + (EW)
                _TOP = _TOP + (EW)
                _S1 = _S1 + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("W1 " & _LEFT.ToString)
                sts = sts.AppendLine("W2 " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                sts = sts.AppendLine("H2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " " & EL.ToString & " " & EL.ToString)
            Case "080"
                _BASE = _BASE + (EW)
                _TOP = _TOP + (EW)
                _S1 = _S1 + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("W1 " & _LEFT.ToString)
                sts = sts.AppendLine("W2 " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                sts = sts.AppendLine("H2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " " & EL.ToString & " " & EL.ToString)
            Case "081"
                _BASE = _BASE + (EW)
                _TOP = _TOP + (EW)
                _S1 = _S1 + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("W1 " & _LEFT.ToString)
                sts = sts.AppendLine("W2 " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                sts = sts.AppendLine("H2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " " & EL.ToString & " " & EL.ToString)
            ' 084 and 085 are identical; RIGHT is the only printed dimension left without EW.
            Case "084"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _TOP = _TOP + (EW)
                _S1 = _S1 + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("W1 " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                sts = sts.AppendLine("W2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " " & EL.ToString & " " & EL.ToString)
            Case "085"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _TOP = _TOP + (EW)
                _S1 = _S1 + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("W1 " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                sts = sts.AppendLine("W2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " " & EL.ToString & " " & EL.ToString)
            ' 086 widens TOP but prints S1 raw as W2.
            Case "086"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW)
                _TOP = _TOP + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("H1 " & _RIGHT.ToString)
                sts = sts.AppendLine("W1 " & _TOP.ToString)
                sts = sts.AppendLine("W2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " " & EL.ToString & " " & EL.ToString)
            ' 087 matches the 078 layout except that TOP and S1 are labelled H and H1.
            Case "087"
                _BASE = _BASE + (EW)
                _TOP = _TOP + (EW)
                _S1 = _S1 + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("W1 " & _LEFT.ToString)
                sts = sts.AppendLine("W2 " & _RIGHT.ToString)
                sts = sts.AppendLine("H " & _TOP.ToString)
                sts = sts.AppendLine("H1 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " " & EL.ToString & " " & EL.ToString)
            ' 287 prints the same labels as 086 but adds no EW to TOP.
            Case "287"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("H1 " & _RIGHT.ToString)
                sts = sts.AppendLine("W1 " & _TOP.ToString)
                sts = sts.AppendLine("W2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " " & EL.ToString & " " & EL.ToString)
            ' 288 is the one trailer that starts with EL in the first two slots: EL EL -1 EL.
            Case "288"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _TOP = _TOP + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("W1 " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                sts = sts.AppendLine("H2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " " & EL.ToString & " " & EL.ToString & " -1 " & EL.ToString)
            ' From 049 through 117, every case ends with the ELAB line and an all -1 trailer. The
            ' R lines in these cases always print unwidened values.
            Case "049"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine($"W {_BASE.ToString}")
                sts = sts.AppendLine($"H {_LEFT.ToString}")
                sts = sts.AppendLine($"R1 {_RIGHT.ToString}")
                sts = sts.AppendLine($"R2 {_TOP.ToString}")
                sts = sts.AppendLine($"R3 {_S1.ToString}")
                sts = sts.AppendLine($"ELAB: AT {EL.ToString}")
                sts = sts.AppendLine($"{Newshapecode} -1 -1 -1 -1")
            ' 096 has three lines, with R taken from RIGHT unchanged.
            Case "096"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                sts = sts.AppendLine($"{SHAPE} 3")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("R " & _RIGHT.ToString)
                sts = sts.AppendLine($"ELAB: AT {EL.ToString}")
                sts = sts.AppendLine($"{Newshapecode} -1 -1 -1 -1")
            Case "099"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                sts = sts.AppendLine($"{SHAPE} 4")
                sts = sts.AppendLine($"W {_BASE.ToString}")
                sts = sts.AppendLine($"H {_LEFT.ToString}")
                sts = sts.AppendLine($"R1 {_RIGHT.ToString}")
                sts = sts.AppendLine($"R2 {_TOP.ToString}")
                sts = sts.AppendLine($"ELAB: AT {EL.ToString}")
                sts = sts.AppendLine($"{Newshapecode} -1 -1 -1 -1")
            ' 101 prints R1 to R4 from RIGHT, TOP, S1 and S2; it is the only case that prints S2
            ' without any added EW.
            Case "101"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                sts = sts.AppendLine($"{SHAPE} 6")
                sts = sts.AppendLine($"W {_BASE.ToString}")
                sts = sts.AppendLine($"H {_LEFT.ToString}")
                sts = sts.AppendLine($"R1 {_RIGHT.ToString}")
                sts = sts.AppendLine($"R2 {_TOP.ToString}")
                sts = sts.AppendLine($"R3 {_S1.ToString}")
                sts = sts.AppendLine($"R4 {_S2.ToString}")
                sts = sts.AppendLine($"ELAB: AT {EL.ToString}")
                sts = sts.AppendLine($"{Newshapecode} -1 -1 -1 -1")
            ' 102 widens RIGHT and prints it as H1, while R takes TOP unchanged.
            Case "102"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW)
                sts = sts.AppendLine($"{SHAPE} 4")
                sts = sts.AppendLine($"W {_BASE.ToString}")
                sts = sts.AppendLine($"H {_LEFT.ToString}")
                sts = sts.AppendLine($"H1 {_RIGHT.ToString}")
                sts = sts.AppendLine($"R {_TOP.ToString}")
                sts = sts.AppendLine($"ELAB: AT {EL.ToString}")
                sts = sts.AppendLine($"{Newshapecode} -1 -1 -1 -1")
            ' 106 and 108 build identical lines, with R taken from S1 unchanged.
            Case "106"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW)
                _TOP = _TOP + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine($"W {_BASE.ToString}")
                sts = sts.AppendLine($"W1 {_LEFT.ToString}")
                sts = sts.AppendLine($"H {_RIGHT.ToString}")
                sts = sts.AppendLine($"H1 {_TOP.ToString}")
                sts = sts.AppendLine($"R {_S1.ToString}")
                sts = sts.AppendLine($"ELAB: AT {EL.ToString}")
                sts = sts.AppendLine($"{Newshapecode} -1 -1 -1 -1")
            Case "108"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW)
                _TOP = _TOP + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine($"W {_BASE.ToString}")
                sts = sts.AppendLine($"W1 {_LEFT.ToString}")
                sts = sts.AppendLine($"H {_RIGHT.ToString}")
                sts = sts.AppendLine($"H1 {_TOP.ToString}")
                sts = sts.AppendLine($"R {_S1.ToString}")
                sts = sts.AppendLine($"ELAB: AT {EL.ToString}")
                sts = sts.AppendLine($"{Newshapecode} -1 -1 -1 -1")
            ' The header count is 8, and R1 to R4 all print S1, so a single value serves all four
            ' lines.
            Case "117"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW)
                _TOP = _TOP + (EW)
                sts = sts.AppendLine($"{SHAPE} 8")
                sts = sts.AppendLine($"W {_BASE.ToString}")
                sts = sts.AppendLine($"W1 {_LEFT.ToString}")
                sts = sts.AppendLine($"H {_RIGHT.ToString}")
                sts = sts.AppendLine($"H1 {_TOP.ToString}")
                sts = sts.AppendLine($"R1 {_S1.ToString}")
                sts = sts.AppendLine($"R2 {_S1.ToString}")
                sts = sts.AppendLine($"R3 {_S1.ToString}")
                sts = sts.AppendLine($"R4 {_S1.ToString}")
                sts = sts.AppendLine($"ELAB: AT {EL.ToString}")
                sts = sts.AppendLine($"{Newshapecode} -1 -1 -1 -1")
            ' RIGHT gains half of EW, 0.0625 under PALL, so a W1 of 10 prints as 10.0625. Only
            ' trailer slot three carries EL.
            Case "126"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW / 2)
                _TOP = _TOP + (EW)
                _S1 = _S1 + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine($"W {_BASE.ToString}")
                sts = sts.AppendLine($"H {_LEFT.ToString}")
                sts = sts.AppendLine($"W1 {_RIGHT.ToString}")
                sts = sts.AppendLine($"H1 {_TOP.ToString}")
                sts = sts.AppendLine($"H2 {_S1.ToString}")
                sts = sts.AppendLine($"{Newshapecode} -1 -1 {EL.ToString} -1")
            ' 128 and 130 widen only BASE and LEFT. Unlike the other all -1 cases, they write no
            ' ELAB line.
            Case "128"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT
                _TOP = _TOP
                sts = sts.AppendLine($"{SHAPE} 4")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("A1 " & _RIGHT.ToString)
                sts = sts.AppendLine("A2 " & _TOP.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 -1 -1 -1")
            Case "130"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT
                _TOP = _TOP
                sts = sts.AppendLine($"{SHAPE} 4")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("W1 " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 -1 -1 -1")
            ' 131 labels BASE and LEFT as G and G1, and LEFT gets only half of EW.
            Case "131"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW / 2)
                _RIGHT = _RIGHT + (EW)
                _TOP = _TOP + (EW)
                _S1 = _S1 + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("G " & _BASE.ToString)
                sts = sts.AppendLine("G1 " & _LEFT.ToString)
                sts = sts.AppendLine("H " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                sts = sts.AppendLine("H2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode} -1 -1 {EL.ToString} -1")
            ' 132 gives RIGHT and TOP half of EW and prints S1 raw as H2.
            Case "132"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW / 2)
                _TOP = _TOP + (EW / 2)

                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("W1 " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                sts = sts.AppendLine("H2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode} -1 -1 {EL.ToString} -1")
            ' 134 gives only RIGHT half of EW; TOP and S1 print raw as W1 and W2.
            Case "134"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW / 2)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("H1 " & _RIGHT.ToString)
                sts = sts.AppendLine("W1 " & _TOP.ToString)
                sts = sts.AppendLine("W2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " -1 " & EL.ToString)
            ' 136 gives S2 half of EW and prints it last as H1; RIGHT and S1 stay raw.
            Case "136"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT
                _TOP = _TOP + (EW)
                _S2 = _S2 + (EW / 2)
                sts = sts.AppendLine($"{SHAPE} 6")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("W1 " & _RIGHT.ToString)
                sts = sts.AppendLine("W2 " & _TOP.ToString)
                sts = sts.AppendLine("W3 " & _S1.ToString)
                sts = sts.AppendLine("H1 " & _S2.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " -1 " & EL.ToString)
            ' 137 gives TOP half of EW, and only trailer slot four carries EL.
            Case "137"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT
                _TOP = _TOP + (EW / 2)
                _S1 = _S1 + (EW)
                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("W1 " & _RIGHT.ToString)
                sts = sts.AppendLine("H1 " & _TOP.ToString)
                sts = sts.AppendLine("W2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 -1 -1 " & EL.ToString)
            ' 153 gives LEFT half of EW and prints S1 raw, labelled A1.
            Case "153"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW / 2)
                _RIGHT = _RIGHT + (EW)
                _TOP = _TOP + (EW)
                _S1 = _S1

                sts = sts.AppendLine($"{SHAPE} 5")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("H1 " & _RIGHT.ToString)
                sts = sts.AppendLine("W1 " & _TOP.ToString)
                sts = sts.AppendLine("A1 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " -1 " & EL.ToString)
            ' 154 halves EW on RIGHT and TOP, and W1 and W2 both print S1.
            Case "154"
                _BASE = _BASE + (EW)
                _LEFT = _LEFT + (EW)
                _RIGHT = _RIGHT + (EW / 2)
                _TOP = _TOP + (EW / 2)

                sts = sts.AppendLine($"{SHAPE} 6")
                sts = sts.AppendLine("W " & _BASE.ToString)
                sts = sts.AppendLine("H " & _LEFT.ToString)
                sts = sts.AppendLine("H1 " & _RIGHT.ToString)
                sts = sts.AppendLine("H2 " & _TOP.ToString)
                sts = sts.AppendLine("W1 " & _S1.ToString)
                sts = sts.AppendLine("W2 " & _S1.ToString)
                sts = sts.AppendLine($"{Newshapecode}" & " -1 " & EL.ToString & " -1 " & EL.ToString)
            ' Unlisted codes land here and produce empty text, yet Translate still writes the
            ' marker and an empty shape line for them.
            Case Else

        End Select
        Return sts.ToString
    End Function
End Class
