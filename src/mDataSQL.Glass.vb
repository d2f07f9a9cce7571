' Wraps the SQL Server work for stock glass, project and bucket reports, record attachments, glass
' panels and the BELRATO glass-order table. Report and lookup functions build SQL text, mostly
' with String.Format, pass it with an empty result variable to ReadQuery or ReadQuery_R, and
' return whatever that variable then holds; text arguments placed inside quoted literals have each
' single quote doubled first. Commands that carry binary data open their own SqlConnection from
' sCon for each call and use parameters. Files travel both ways: attachments and DXF drawings are
' read from disk into varbinary columns, and dbAttachRead and dbGlassDxfRead write them back out
' under tmpPath.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Imaging

Partial Module mDataSQL

#Region "Stock Glass"
    ''' <summary>
    ''' Lists stock-glass transaction lines that still have items to receive: the transaction must
    ''' have a positive qty, be of type 'A', and have Received below qty; the date column is
    ''' converted with style 101 to mm/dd/yyyy text.
    ''' </summary>
    Function dbStockGlass() As String(,)
        ' The starting shape is two rows by zero columns; it is returned unchanged only if
        ' ReadQuery leaves it as is.
        Dim tmp(,) As String = New String(1, -1) {}
        Dim sql As String = "Select c.product, T.serial, C.order_by, C.order_date, C.location, CONVERT(VARCHAR,C.branchdel,101), 
                     T.item_code, T.ns_name, T.qty, T.Built, T.Transfered, T.Received
                        FROM tbl_config AS C INNER JOIN View_TransLog AS T ON C.id = T.serial
                     WHERE C.product = 'Stock Glass' AND T.qty > 0 AND T.Received < T.qty AND T.tran_type = 'A'
                     ORDER BY T.serial"

        ReadQuery(sql, tmp)

        Return tmp
    End Function
#End Region

#Region "Project Report"

    ''' <summary>
    ''' Returns every view_ProjectDetail row whose order_date falls between start and end, both ends
    ''' included by BETWEEN, sorted by id.
    ''' </summary>
    Function dbProjectReport(ByVal start As String, ByVal [end] As String) As String(,)
        Dim tmp(,) As String = New String(1, -1) {}
        ' Doubling each single quote keeps a quote in start or end inside its SQL string literal,
        ' so O'Brien becomes O''Brien.
        Dim sql As String = String.Format("Select * FROM view_ProjectDetail
                        WHERE view_ProjectDetail.order_date Between '{0}' And '{1}' 
                        ORDER BY view_ProjectDetail.id", Replace(start, "'", "''"), Replace([end], "'", "''"))

        ReadQuery(sql, tmp)

        Return tmp
    End Function

    ''' <summary>
    ''' Totals qty and value per team, then splits qty by the first letter of product into P, D, H,
    ''' A and G columns, in that order.
    ''' </summary>
    Function dbProjectSummaryReport(ByVal start As String, ByVal [end] As String) As String(,)
        Dim tmp(,) As String = New String(1, -1) {}
        ' Each iif adds the row's qty only when the product's first letter matches. For example,
        ' team rows with products P1 (qty 2), D4 (qty 3) and X9 (qty 5) give a total of 10, P 2, D
        ' 3, and 0 for H, A and G. The X9 qty appears only in the total.
        Dim sql As String = String.Format("Select team, SUM([qty]), SUM([value]), 
                        SUM( iif( Left([product],1)='P',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='D',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='H',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='A',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='G',[qty] ,0 ) )
                        FROM view_ProjectDetail
                        WHERE view_ProjectDetail.order_date Between '{0}' And '{1}' 
                        GROUP BY view_ProjectDetail.team", Replace(start, "'", "''"), Replace([end], "'", "''"))

        ReadQuery(sql, tmp)

        Return tmp
    End Function
#End Region

#Region "Bucket"

    ''' <summary>
    ''' Pivots tbl_Bucket_value into one row per eta, with one summed value column for each of the
    ''' five listed locations.
    ''' </summary>
    Function dbBucketReportSales(ByVal start As String) As String(,)
        ' CDate throws on text it cannot parse as a date. In a custom format, "/" becomes the
        ' current culture's date separator.
        Dim st As String = CDate(start).ToString("MM/dd/yy")
        Dim tmp(,) As String = New String(1, -1) {}
        ' Only locations whose third character is '$' are read. A '$' location missing from the IN
        ' list gets no column, and a listed location with no rows for an eta shows NULL. PIVOT
        ' groups by the remaining column, eta.
        Dim sql As String = String.Format("Select * From 
                        (Select [eta] as 'ETA',[location],[value] FROM tbl_Bucket_value 
                        WHERE substring([location],3,1) = '$'  AND CONVERT(DATETIME, eta) >= '{0}' ) t
                        PIVOT(
                        sum([value])
                        for [location] in ([01$],[03$],[04$],[06$],[07$])
                        ) as pivot_table ", st)

        ReadQuery(sql, tmp)


        Return tmp
    End Function

    ''' <summary>
    ''' Same pivot as dbBucketReportSales, but for locations whose third character is T or H, and it
    ''' labels the eta column GPD.
    ''' </summary>
    Function dbBucketReportGProd(ByVal start As String) As String(,)
        Dim st As String = CDate(start).ToString("MM/dd/yy")
        Dim tmp(,) As String = New String(1, -1) {}
        Dim sql As String = String.Format("Select * From 
                        (Select [eta] as 'GPD',[location],[value] FROM tbl_Bucket_value 
                        WHERE  CONVERT(DATETIME, eta)  >= '{0}' AND ( substring([location],3,1) = 'T' OR substring([location],3,1) = 'H' )  ) t
                        PIVOT(
                        sum([value])
                        for [location] in ([11T],[11H],[16T],[16H])
                        ) as pivot_table ", st)

        ReadQuery(sql, tmp)


        Return tmp
    End Function
    ''' <summary>
    ''' Same as dbBucketReportGProd, except T or H is matched as the first character, so the columns
    ''' are T11, H11, T16 and H16.
    ''' </summary>
    Function dbBucketReportTmpD(ByVal start As String) As String(,)
        Dim st As String = CDate(start).ToString("MM/dd/yy")
        Dim tmp(,) As String = New String(1, -1) {}
        Dim sql As String = String.Format("Select * From 
                        (Select [eta] as 'GPD',[location],[value] FROM tbl_Bucket_value 
                        WHERE  CONVERT(DATETIME, eta)  >= '{0}' AND ( substring([location],1,1) = 'T' OR substring([location],1,1) = 'H' )  ) t
                        PIVOT(
                        sum([value])
                        for [location] in ([T11],[H11],[T16],[H16])
                        ) as pivot_table ", st)

        ReadQuery(sql, tmp)

        Return tmp
    End Function

#End Region

#Region "Attachments"

    ''' <summary>
    ''' Returns the attachment count for a record as text. ID is an Int64, so formatting it into the
    ''' SQL gives only digits.
    ''' </summary>
    Function dbAttachCount(ByVal ID As Int64) As String
        Dim ret As String = ""
        Dim sql As String = String.Format("SELECT count(id) " &
                     " FROM tbl_attachments " &
                     "WHERE id = {0} ", ID)
        ReadQuery(sql, ret)
        Return ret
    End Function

    ''' <summary>
    ''' Columns come back in the order id, filename, dateadded. The starting array has zero rows.
    ''' </summary>
    Function dbAttachItems(ByVal ID As Int64) As String(,)
        Dim tmp(,) As String = New String(-1, -1) {}
        Dim sql As String = String.Format("SELECT id, filename, dateadded" &
                     " FROM tbl_attachments " &
                     "WHERE id = {0} ", ID)
        ReadQuery(sql, tmp)
        Return tmp
    End Function

    ''' <summary>
    ''' Removes every attachment stored under ID.
    ''' </summary>
    Sub dbAttachDelete(ByVal ID As Int64)
        Using con As New SqlConnection(sCon)
            con.Open()
            Using cmd As SqlCommand = New SqlCommand("DELETE FROM tbl_attachments " &
                                                     "WHERE id = @ID ",
                                                     con)
                cmd.Parameters.AddWithValue("@ID", ID)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Removes only the attachment with this exact filename under ID.
    ''' </summary>
    Sub dbAttachDelete(ByVal ID As Int64, ByVal Name As String)
        Using con As New SqlConnection(sCon)
            con.Open()
            Using cmd As SqlCommand = New SqlCommand("DELETE FROM tbl_attachments " &
                                                     "WHERE id = @ID AND filename = @Name",
                                                     con)
                cmd.Parameters.AddWithValue("@ID", ID)
                cmd.Parameters.AddWithValue("@Name", Name)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Stores a disk file as a new attachment row. The file name without its folder becomes the
    ''' filename key used by dbAttachRead and dbAttachDelete.
    ''' </summary>
    Sub dbAttachInsert(ByVal ID As Int64, ByVal FilePath As String)
        dbSession()

        ' The whole file is read into memory. CInt throws OverflowException for files longer than
        ' Integer.MaxValue bytes.
        Dim bytesStorage As Byte() = New Byte(-1) {}
        Dim Name As String = Path.GetFileName(FilePath)
        ' dateadded is stored as text in dateFormat, not as a DateTime parameter.
        Dim Added As String = Now.ToString(dateFormat)

        Using stream As New FileStream(FilePath, FileMode.Open, FileAccess.Read)
            Using reader As New BinaryReader(stream)
                bytesStorage = reader.ReadBytes(CInt(stream.Length))
            End Using
        End Using

        Using con As New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("INSERT INTO tbl_attachments (id, filename, [file], dateadded) 
                                                                    Values (@ID, @Name, @File, @Added)", con)
                cmd.Parameters.AddWithValue("@ID", ID)
                cmd.Parameters.AddWithValue("@Name", Name)
                ' The varbinary size is set to the exact byte count.
                cmd.Parameters.Add("@File", SqlDbType.VarBinary, bytesStorage.Length).Value = bytesStorage
                cmd.Parameters.AddWithValue("@Added", Added)
                cmd.ExecuteNonQuery()
            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Writes one stored attachment to tmpPath and returns the written path. It returns "" when no
    ''' row matches or [file] is NULL. With Show set to True, openLink also opens the file.
    ''' </summary>
    Function dbAttachRead(ByVal ID As Int64, ByVal Name As String, Optional ByVal Show As Boolean = True) As String
        Dim bytes As Byte() = New Byte(-1) {}
        Dim newFullPath As String
        Dim filePath As String = tmpPath
        Using con As New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("SELECT [file] FROM tbl_attachments " &
                                                     "WHERE id = @ID AND filename = @Name",
                                                     con)
                cmd.Parameters.AddWithValue("@ID", ID)
                cmd.Parameters.AddWithValue("@Name", Name)

                Using reader As SqlDataReader = cmd.ExecuteReader
                    If reader.Read() AndAlso Not reader.IsDBNull(0) Then
                        ' GetBytes with a Nothing buffer returns the field's total length, which
                        ' sizes the array before the second call copies the data in.
                        bytes = New Byte(reader.GetBytes(0, 0, Nothing, 0, Integer.MaxValue) - 1) {}
                        reader.GetBytes(0, 0, bytes, 0, bytes.Length)
                    Else
                        Return ""
                    End If
                End Using
            End Using
        End Using

        ' Cleaning happens after the query, so the lookup uses the name as stored, and only the
        ' disk name loses the characters.
        cleanFileName(Name)
        ' tmpPath is joined with no separator, so it must already end with one. For example, ID 42
        ' and name "a:b.pdf" give tmpPath & "42_ab.pdf".
        newFullPath = String.Format("{0}{1}_{2}", filePath, ID, Name)

        ' FileMode.Create overwrites an earlier copy at the same path.
        Using stream As New FileStream(newFullPath, FileMode.Create, FileAccess.Write)
            stream.Write(bytes, 0, bytes.Length)
        End Using

        If Show Then openLink(newFullPath)
        Return newFullPath
    End Function

    ''' <summary>
    ''' Removes the nine characters Windows forbids in file names and changes the caller's string in
    ''' place through ByRef.
    ''' </summary>
    Private Sub cleanFileName(ByRef fn As String)
        fn = fn.Replace("<", "")
        fn = fn.Replace(">", "")
        fn = fn.Replace(":", "")
        fn = fn.Replace("""", "")
        fn = fn.Replace("/", "")
        fn = fn.Replace("\", "")
        fn = fn.Replace("|", "")
        fn = fn.Replace("?", "")
        fn = fn.Replace("*", "")

        ' A name made only of removed characters, such as "???", becomes "_" so the path still has
        ' a file part.
        If Len(fn) = 0 Then fn = "_"
    End Sub

    ''' <summary>
    ''' Copies attachments from one record to another, skipping any filename containing QEC_Quote or
    ''' ShopFloorImage.
    ''' </summary>
    Sub dbCopyAttachments(ByVal from As Int64, ByVal [to] As Int64)
        Dim tmp(,) As String = New String(-1, -1) {}
        Dim sql As String = String.Format("SELECT id, filename FROM tbl_attachments WHERE id = {0} AND filename NOT LIKE '%QEC_Quote%' AND filename NOT LIKE '%ShopFloorImage%'", from)
        ReadQuery(sql, tmp)
        ' Column 1 is filename. If ReadQuery returns no rows, UBound of the empty array is -1 and
        ' the loop never runs.
        For i As Integer = 0 To UBound(tmp)
            dbCopyAttachment(from, [to], tmp(i, 1))
        Next


    End Sub

    ''' <summary>
    ''' Copies the bytes on the server with a subquery, so they never reach the client. The copy
    ''' gets a new dateadded.
    ''' </summary>
    Private Sub dbCopyAttachment(ByVal from As Int64, ByVal [to] As Int64, ByVal filename As String)
        Dim Added As String = Now.ToString(dateFormat)
        Using con As New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("INSERT INTO tbl_attachments (id, filename, dateadded, [file]) 
                                            Values (@ID, @filename, @Added, 
                                           (SELECT [file] FROM tbl_attachments WHERE id = @from and filename = @filename) )", con)
                cmd.Parameters.AddWithValue("@ID", [to])
                cmd.Parameters.AddWithValue("@from", from)
                cmd.Parameters.AddWithValue("@Added", Added)
                cmd.Parameters.AddWithValue("@filename", filename)
                cmd.ExecuteNonQuery()
            End Using

        End Using

    End Sub

#End Region

#Region "Glass"

    ''' <summary>
    ''' Columns come back in the order id, idx, qty, branch, color, sqft, weight, polish, miter,
    ''' norrevo, width, height, shape, process, edgework, glass, so callers index the result by
    ''' these positions.
    ''' </summary>
    Function dbGlsItems(ByVal ID As Integer) As String(,)
        Dim tmp(,) As String = New String(-1, -1) {}
        Dim sql As String = String.Format("SELECT id, idx, qty, branch, color, sqft, weight, polish,
                            miter, norrevo, width, height, shape, process, edgework, glass 
                     FROM tbl_glass WHERE id = {0} ", ID)
        ReadQuery(sql, tmp)
        Return tmp
    End Function

    ''' <summary>
    ''' Fetches a single panel row through ReadQuery_R, with the columns in the same order as
    ''' dbGlsItems.
    ''' </summary>
    Function dbGlsItem(ByVal ID As Integer, ByVal idx As Integer) As String()
        Dim tmp(-1) As String
        Dim sql As String = String.Format("SELECT id, idx, qty, branch, color, sqft, weight, polish,
                            miter, norrevo, width, height, shape, process, edgework, glass 
                     FROM tbl_glass WHERE id = {0} AND idx = {1} ", ID, idx)
        ReadQuery_R(sql, tmp)
        Return tmp
    End Function

    ''' <summary>
    ''' The count comes back as a string and is converted to Integer on return.
    ''' </summary>
    Function dbGlsItemCnt(ByVal ID As Integer) As Integer
        Dim tmp As String = ""
        Dim sql As String = String.Format("SELECT count(id)
                     FROM tbl_glass WHERE id = {0} ", ID)
        ReadQuery(sql, tmp)
        Return tmp
    End Function

    Function dbGlsItemCnt(ByVal ID As Integer, ByVal idx As Integer) As Integer
        Dim tmp As String = ""
        Dim sql As String = String.Format("SELECT count(id)
                     FROM tbl_glass WHERE id = {0} AND idx = {1} ", ID, idx)
        ReadQuery(sql, tmp)
        Return tmp
    End Function

    ''' <summary>
    ''' Counts panels under ID whose dxfName is either an empty string or NULL.
    ''' </summary>
    Function dbIncompleteGlassData(ByVal ID As Integer) As Integer
        Dim tmp As String = ""
        Dim sql As String = String.Format("SELECT count(id)
                     FROM tbl_glass WHERE id = {0} AND (dxfName = '' OR dxfName is null)", ID)
        ReadQuery(sql, tmp)
        Return tmp
    End Function

    Sub dbGlsDelete(ByVal ID As Int64)
        Using con As New SqlConnection(sCon)
            con.Open()
            Using cmd As SqlCommand = New SqlCommand("DELETE FROM tbl_glass " &
                                                     "WHERE id = @ID ",
                                                     con)
                cmd.Parameters.AddWithValue("@ID", ID)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Sets the same branch on every panel row stored under ID.
    ''' </summary>
    Sub dbUpdateGlassBranch(ByVal ID As Int64, ByVal branch As String)
        Using con As New SqlConnection(sCon)
            con.Open()
            Using cmd As SqlCommand = New SqlCommand("UPDATE tbl_glass Set branch = @Branch " &
                                                     "WHERE id = @ID",
                                                     con)
                cmd.Parameters.AddWithValue("@branch", branch)
                cmd.Parameters.AddWithValue("@ID", ID)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Saves one glass lite as a tbl_glass row with three blobs: the panel bitmap (g), a horizontal
    ''' strip of its cutout detail images (c), and the DXF drawing (dxf).
    ''' </summary>
    Sub dbGlsInsert(ByVal ID As Int64, ByVal IDX As Integer, ByVal glassLite As mShowerUnit.glsLite, ByVal dxfName As String, ByVal branch As String)


        ' Any failure in this block shows "Image failed to save". If the failure comes before
        ' ExecuteNonQuery, no row is inserted.
        Try

            Dim data As Byte()
            Dim dataCut As Byte()
            Dim dataDxf As Byte()
            Dim bmp As Bitmap

            Using ms As New MemoryStream()
                ' The image is copied into a new Bitmap, and that copy is saved as uncompressed
                ' BMP bytes.
                bmp = New Bitmap(glassLite.bmp)
                bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp)
                data = ms.ToArray()
                bmp.Dispose()
            End Using

            Using ms As New MemoryStream()
                bmp = New Bitmap(CutoutDetailImagesHorizontal(glassLite.panel.cutouts))
                bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp)
                dataCut = ms.ToArray()
                bmp.Dispose()
            End Using

            ' BuildDXF must write the file at dxfName before it is read back below. Reversing the
            ' two steps would read a missing or stale file.
            glassLite.panel.BuildDXF(dxfName, show:=False)

            Dim fileName As String = Path.GetFileName(dxfName)
            Using stream2 As FileStream = New FileStream(dxfName, FileMode.Open, FileAccess.Read)
                Using reader2 As BinaryReader = New BinaryReader(stream2)
                    dataDxf = reader2.ReadBytes(CInt(stream2.Length))
                End Using
            End Using

            Using con As SqlConnection = New SqlConnection(sCon())
                con.Open()
                Using cmd As SqlCommand = New SqlCommand("INSERT INTO tbl_glass (id, idx, g, c, dxf, dxfName, qty, branch, color, 
                                                        sqft, weight, polish, miter, norrevo, width, height, shape,  process, edgework, glass) 
                                                         Values (@ID, @idx, @g, @c, @dxf, @dxfName, @qty, @branch, @color, 
                                                        @sqft, @weight, @polish, @miter, @norrevo, @width, @height, @shape, @process, @edgework, @glass) ", con)
                    cmd.Parameters.AddWithValue("@ID", ID)
                    cmd.Parameters.AddWithValue("@IDX", IDX)
                    cmd.Parameters.Add("@g", SqlDbType.VarBinary, data.Length).Value = data
                    cmd.Parameters.Add("@c", SqlDbType.VarBinary, dataCut.Length).Value = dataCut
                    cmd.Parameters.Add("@dxf", SqlDbType.VarBinary, dataDxf.Length).Value = dataDxf
                    ' Only the bare file name is stored, and dbGlassDxfRead looks the drawing up
                    ' by this name.
                    cmd.Parameters.AddWithValue("@dxfName", fileName)
                    ' The stored quantity is the panel quantity times UnitQty. For example, 2
                    ' panels with a UnitQty of 3 store 6.
                    cmd.Parameters.AddWithValue("@qty", glassLite.panel.quantity * UnitQty)
                    cmd.Parameters.AddWithValue("@branch", branch)
                    cmd.Parameters.AddWithValue("@glass", glassLite.panel.GlassTrackerCode)
                    cmd.Parameters.AddWithValue("@sqft", glassLite.panel.glassSqFoot)
                    cmd.Parameters.AddWithValue("@weight", glassLite.panel.glassWeight)
                    ' Machine polish and hand polish are added together into one polish figure.
                    cmd.Parameters.AddWithValue("@polish", glassLite.panel.polishInch + glassLite.panel.HandPolish)
                    cmd.Parameters.AddWithValue("@miter", glassLite.panel.miterInch)
                    cmd.Parameters.AddWithValue("@norrevo", glassLite.panel.norrevo)
                    cmd.Parameters.AddWithValue("@width", glassLite.panel.maxwidth)
                    cmd.Parameters.AddWithValue("@height", glassLite.panel.maxheight)
                    cmd.Parameters.AddWithValue("@shape", glassLite.panel.shape)
                    cmd.Parameters.AddWithValue("@process", glassLite.panel.gtprocess)
                    cmd.Parameters.AddWithValue("@edgework", glassLite.panel.gtedgework)
                    cmd.Parameters.AddWithValue("@color", glassLite.panel.GlassColor)
                    cmd.ExecuteNonQuery()
                End Using
            End Using

        Catch ex As Exception
            MsgBox("Image failed to save")
        End Try


    End Sub

    ''' <summary>
    ''' Rebuilds the panel bitmap stored in column g.
    ''' </summary>
    Function dbGlsRead(ByVal ID As Int64, ByVal IDX As Integer) As Drawing.Bitmap
        Try

            Dim data As Byte() = New Byte(-1) {}

            Using con As New SqlConnection(sCon)
                con.Open()
                Using cmd As SqlCommand = New SqlCommand("SELECT g FROM tbl_glass WHERE id = @ID AND idx = @IDX ", con)
                    cmd.Parameters.AddWithValue("@ID", ID)
                    cmd.Parameters.AddWithValue("@IDX", IDX)
                    Using reader As SqlDataReader = cmd.ExecuteReader
                        If Not reader Is Nothing Then

                            Try
                                ' If no row matches, Read returns False and GetBytes throws. The
                                ' inner Catch swallows that and leaves data empty, so FromStream
                                ' then fails and the outer handler returns Nothing.
                                reader.Read()
                                data = New Byte(reader.GetBytes(0, 0, Nothing, 0, Integer.MaxValue) - 1) {}
                                reader.GetBytes(0, 0, data, 0, data.Length)
                            Catch ex As Exception

                            End Try

                        Else
                            Return New Bitmap(1, 1)
                        End If
                    End Using
                End Using
            End Using

            Using ms As New MemoryStream(data)
                ' GDI+ needs the source stream kept open for the image's lifetime, so a new Bitmap
                ' is copied from the image before the stream is disposed.
                Using img As Image = Bitmap.FromStream(ms)
                    Return New Bitmap(img)
                End Using
            End Using

        Catch ex As Exception
            MsgBox("Failed to read image")
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Same as dbGlsRead, but it reads the cutout strip from column c.
    ''' </summary>
    Function dbCutRead(ByVal ID As Int64, ByVal IDX As Integer) As Drawing.Bitmap
        Try

            Dim data As Byte() = New Byte(-1) {}

            Using con As New SqlConnection(sCon)
                con.Open()
                Using cmd As SqlCommand = New SqlCommand("SELECT c FROM tbl_glass WHERE id = @ID AND idx = @IDX ", con)
                    cmd.Parameters.AddWithValue("@ID", ID)
                    cmd.Parameters.AddWithValue("@IDX", IDX)
                    Using reader As SqlDataReader = cmd.ExecuteReader
                        If Not reader Is Nothing Then

                            Try
                                reader.Read()
                                data = New Byte(reader.GetBytes(0, 0, Nothing, 0, Integer.MaxValue) - 1) {}
                                reader.GetBytes(0, 0, data, 0, data.Length)
                            Catch ex As Exception

                            End Try

                        Else
                            Return New Bitmap(1, 1)
                        End If
                    End Using
                End Using
            End Using

            Using ms As New MemoryStream(data)
                Using img As Image = Bitmap.FromStream(ms)
                    Return New Bitmap(img)
                End Using
            End Using

        Catch ex As Exception
            MsgBox("Failed to read image")
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Lists panel DXF names under ID, skipping names that contain Not_Needed.
    ''' </summary>
    Function dbDxfItems(ByVal ID As Long) As String(,)
        Dim tmp(,) As String = New String(-1, -1) {}
        Dim sql As String = String.Format("SELECT id, dxfName FROM tbl_Glass WHERE id = {0} AND dxfName Not Like '%Not_Needed%' ", ID)
        ReadQuery(sql, tmp)
        Return tmp
    End Function

    ''' <summary>
    ''' Writes a panel's stored DXF to tmpPath under NewName, or under Name when NewName is empty,
    ''' and returns the path. It returns "" when no row matches.
    ''' </summary>
    Function dbGlassDxfRead(ByVal ID As Int64, ByVal Name As String, Optional ByVal NewName As String = "") As String
        Dim bytes As Byte() = New Byte(-1) {}
        Dim newFullPath As String
        Dim filePath As String = tmpPath
        Using con As New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("SELECT dxf FROM tbl_Glass " &
                                                     "WHERE id = @ID AND dxfname = @Name",
                                                     con)
                cmd.Parameters.AddWithValue("@ID", ID)
                cmd.Parameters.AddWithValue("@Name", Name)

                Using reader As SqlDataReader = cmd.ExecuteReader
                    If reader.Read() Then
                        bytes = New Byte(reader.GetBytes(0, 0, Nothing, 0, Integer.MaxValue) - 1) {}
                        reader.GetBytes(0, 0, bytes, 0, bytes.Length)
                    Else
                        Return ""
                    End If
                End Using
            End Using
        End Using

        If NewName = "" Then NewName = Name

        ' Unlike dbAttachRead, the name is neither cleaned nor prefixed with ID, so tmpPath must
        ' end with a separator.
        newFullPath = filePath & NewName

        Using stream As New FileStream(newFullPath, FileMode.Create, FileAccess.Write)
            stream.Write(bytes, 0, bytes.Length)
        End Using


        Return newFullPath
    End Function

#End Region

#Region "BELRATO"


    ''' <summary>
    ''' Finds the earliest due date among open orders at a location: ordStatus 0 with status 1, 2 or
    ''' 3.
    ''' </summary>
    Function qgtgetOldestOpen(ByVal loc As String) As String
        Dim ret As String = ""
        Dim sql As String

        ' Sorting on the value cast to Date orders the rows by calendar date whatever the column's
        ' own type, and TOP 1 keeps the earliest.
        sql = String.Format("SELECT TOP 1 duedate FROM tbl_BELRATO 
                    WHERE at = '{0}' 
                       AND ordStatus = 0 
                       AND (status = 1 OR status = 2 OR status = 3) 
                    ORDER BY CAST(duedate as Date) ", Replace(loc, "'", "''"))

        ReadQuery(sql, ret)

        If ret = "" Then
            ' With no open order, today's Date is returned, converted implicitly to a string in
            ' the current culture's format.
            Return Today()
        Else
            Return ret
        End If

    End Function

    ''' <summary>
    ''' Lists open orders (ordStatus 0) due from dt1 up to but not including dt2, sorted by serial,
    ''' item and qtyitem.
    ''' </summary>
    Function belratoGetFindGlass(ByVal loc As String, ByVal dt1 As String, ByVal dt2 As String, ByVal status As String) As String(,)
        Dim tmp(,) As String = New String(-1, -1) {}
        Dim sql As String

        sql = String.Format("SELECT * FROM tbl_BELRATO 
                    WHERE at = '{0}' 
                    AND CAST(duedate as Date) >= '{1}' 
                    AND CAST(duedate as Date) < '{2}' 
                    AND ordStatus = 0 ", Replace(loc, "'", "''"), Replace(dt1, "'", "''"), Replace(dt2, "'", "''"))

        ' A status of "-1" means any of 1, 2 or 3, an empty status applies no status filter, and
        ' any other value must match exactly.
        If status = "-1" Then
            sql = sql & "AND (status = 1 OR status = 2 OR status = 3 ) "
        ElseIf status <> "" Then
            sql = sql & String.Format("AND status = '{0}' ", Replace(status, "'", "''"))
        End If

        sql = sql & "ORDER BY serial, item, qtyitem "

        ReadQuery(sql, tmp)

        Return tmp

    End Function

    ''' <summary>
    ''' Free-text search at one location. Each space-separated term is matched as a prefix of
    ''' glassid or TID, or as an exact width or height. Unlike the date overload, ordStatus is not
    ''' filtered.
    ''' </summary>
    Function belratoGetFindGlass(ByVal loc As String, ByVal find As String) As String(,)
        Dim tmp(,) As String = New String(-1, -1) {}

        ' Quotes are doubled before splitting, so every term is already escaped. An empty find
        ' splits into one empty term whose "LIKE '%'" matches every non-null glassid.
        Dim fArr() As String = Split(Replace(find, "'", "''"), " ")
        Dim sql As String = String.Format("SELECT * FROM tbl_BELRATO WHERE at = '{0}' AND ", Replace(loc, "'", "''"))

        For i = 0 To UBound(fArr)
            ' The parentheses around all the OR terms keep them under the "at =" condition.
            ' Without them, any match at another location would also be returned.
            If i = 0 Then sql = sql & "("
            If i > 0 Then sql = sql & "OR "

            sql = sql & String.Format(" glassid like '{0}%' OR TID like '{1}%' ", fArr(i), fArr(i))
            sql = sql & String.Format(" OR width = '{0}' OR height = '{1}' ", fArr(i), fArr(i))
            ' A term such as "24x36" also matches width 24 with height 36, or width 36 with height
            ' 24. In "1x2x3", only the first two parts are used.
            Dim arr() As String = Split(fArr(i), "x")
            If arr.Length > 1 Then
                sql = sql & String.Format("OR (width = '{0}' AND height = '{1}') ", arr(0), arr(1))
                sql = sql & String.Format("OR (width = '{0}' AND height = '{1}') ", arr(1), arr(0))
            End If

            If i = UBound(fArr) Then sql = sql & ") "
        Next

        sql = sql & "ORDER BY serial, item, qtyitem "

        ReadQuery(sql, tmp)

        Return tmp

    End Function



    ''' <summary>
    ''' Lists orders at a location with ordstatus 1 or 2 that were entered in the last 15 days.
    ''' </summary>
    Function belratoGetHoldGlass(ByVal loc As String) As String(,)
        Dim tmp(,) As String = New String(-1, -1) {}
        Dim sql As String

        ' Today.AddDays(-15) is placed in the SQL using the current culture's default Date-to-text
        ' format.
        sql = String.Format("SELECT * FROM tbl_BELRATO 
                    WHERE at = '{0}' AND ( ordstatus = 1 or ordstatus = 2 )
                        AND cast(EnteredDate as date) >= '{1}' 
                    ORDER BY serial, item, qtyitem ", Replace(loc, "'", "''"), Today.AddDays(-15))

        ReadQuery(sql, tmp)

        Return tmp
    End Function

    ''' <summary>
    ''' Orders at the location with status 0 and ordstatus 0.
    ''' </summary>
    Function belratoGetReviewGlass(ByVal loc As String) As String(,)
        Dim tmp(,) As String = New String(-1, -1) {}
        Dim sql As String

        sql = String.Format("SELECT * FROM tbl_BELRATO 
                    WHERE at = '{0}' AND  status = 0  AND  ordstatus = 0 
                    ORDER BY serial, item, qtyitem ", Replace(loc, "'", "''"))

        ReadQuery(sql, tmp)

        Return tmp
    End Function


    ''' <summary>
    ''' Orders at the location with status 1 and ordstatus 0.
    ''' </summary>
    Function belratoGetOrderedGlass(ByVal loc As String) As String(,)
        Dim tmp(,) As String = New String(-1, -1) {}
        Dim sql As String

        sql = String.Format("SELECT * FROM tbl_BELRATO 
                    WHERE at = '{0}' AND  status = 1  AND  ordstatus = 0 
                    ORDER BY serial, item, qtyitem ", Replace(loc, "'", "''"))

        ReadQuery(sql, tmp)

        Return tmp
    End Function

#End Region

End Module
