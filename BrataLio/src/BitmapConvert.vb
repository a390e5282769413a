' Converts a user-chosen image file into byte layouts held in shared module-level buffers.
' Monochrome images become a 1-bit, page-packed 128x64 buffer, and colour images become
' high-byte-first RGB565 buffers in four fixed sizes. PickPictureFile drives the flow: it stores
' the chosen path in RadioMain.RecentFilePaths(0) and, depending on
' ChannelParameters.ChannelBackupPath, calls the mono or colour loader. Each loader checks the
' image against the expected width (ChannelRestoreIndex) and height (ChannelBackupCount), then
' updates the preview box and check boxes on frmRadioInfo. The mono loader builds its preview by
' rereading RecentFilePaths(0), so that entry must already hold the file being converted.
Option Compare Text
Option Explicit On

Imports System.IO

Module BitmapConvert

    Public PendingBitmap() As Byte

    ''' <summary>
    ''' Holds a 128x64 monochrome image as 8 horizontal pages of 128 bytes. Byte page*128+column
    ''' carries that column's 8 vertically stacked pixels, bit 0 topmost, with a set bit meaning
    ''' black; 8*128 = 1024 bytes.
    ''' </summary>
    Public MonoTileBuffer(1024 - 1) As Byte

    ''' <summary>
    ''' Each colour buffer holds width*height 16-bit RGB565 pixels, high byte first, so its length
    ''' is width*height*2; here 128*128*2 = 32768.
    ''' </summary>
    Public Pixels128x128(32768 - 1) As Byte                                          '宽128*高128=16384bits=2048Byte

    Public Pixels160x128(40960 - 1) As Byte                                          '宽160*高128=20480bits=2560Byte

    Public Pixels160x80(25600 - 1) As Byte                                           '宽160*高80=12800bits=1600Byte

    Public Pixels240x320(153600 - 1) As Byte                                         '宽240*高320=76800bits=9600Byte

    ''' <summary>
    ''' Returns False only when the path does not exist; otherwise True, whatever LoadMonoBitmap
    ''' reports. Rows come from ChannelBackupCount and columns from ChannelRestoreIndex.
    ''' </summary>
    Public Function LoadMonoPicture(ByVal strFilePath As String) As Boolean

        LoadMonoPicture = True
        If My.Computer.FileSystem.FileExists(strFilePath) Then
            LoadMonoBitmap(strFilePath, ChannelParameters.ChannelBackupCount, ChannelParameters.ChannelRestoreIndex)
        Else
            LoadMonoPicture = False
        End If

    End Function

    ''' <summary>
    ''' Same contract as LoadMonoPicture, with the colour converter.
    ''' </summary>
    Public Function LoadColorPicture(ByVal strFilePath As String) As Boolean

        LoadColorPicture = True
        If My.Computer.FileSystem.FileExists(strFilePath) Then
            LoadRgb565Bitmap(strFilePath, ChannelParameters.ChannelBackupCount, ChannelParameters.ChannelRestoreIndex)
        Else
            LoadColorPicture = False
        End If

    End Function

    ''' <summary>
    ''' Shows RecentFilePaths(0) in picRadioInfo_0, sized ChannelRestoreIndex wide by
    ''' ChannelBackupCount tall. With bRevOp it shows the thresholded image with black and white
    ''' swapped; otherwise it shows the unmodified original. The box is hidden when the file is
    ''' missing, and the function always returns True.
    ''' </summary>
    Public Function ShowPreviewImage(ByVal bRevOp As Boolean) As Boolean

        Dim arrImage() As Byte
        Dim bmpOrg As Bitmap
        Dim bmpConvert As Bitmap
        Dim bmpRevOp As Bitmap
        Dim ms As MemoryStream
        Dim pixelColor As Color
        Dim nGray As Integer
        Dim x As Integer
        Dim y As Integer

        '图像二值化
        If My.Computer.FileSystem.FileExists(RadioMain.RecentFilePaths(0)) Then
            arrImage = File.ReadAllBytes(RadioMain.RecentFilePaths(0)) '缓冲
            ms = New MemoryStream(arrImage) '内存字节流
            ' Copying into a new Bitmap inside the Using lets the stream-backed Image be released
            ' while bmpOrg stays usable on its own.
            Using imgSrc As Image = Image.FromStream(ms)
                bmpOrg = New Bitmap(imgSrc)
            End Using
            bmpConvert = New Bitmap(bmpOrg.Width, bmpOrg.Height)
            For x = 0 To bmpOrg.Width - 1
                For y = 0 To bmpOrg.Height - 1
                    pixelColor = bmpOrg.GetPixel(x, y)
                    '色彩转换为灰度
                    nGray = CInt(pixelColor.R * 0.299 + pixelColor.G * 0.587 + pixelColor.B * 0.114)
                    '灰度量化为二值
                    If nGray < 128 Then
                        bmpConvert.SetPixel(x, y, Color.Black)
                    Else
                        bmpConvert.SetPixel(x, y, Color.White)
                    End If
                Next
            Next
            bmpRevOp = New Bitmap(bmpConvert.Width, bmpConvert.Height)
            For x = 0 To bmpConvert.Width - 1
                For y = 0 To bmpConvert.Height - 1
                    pixelColor = bmpConvert.GetPixel(x, y)
                    ' Inverting each channel swaps the two levels: black (0,0,0) becomes
                    ' (255,255,255).
                    bmpRevOp.SetPixel(x, y, Color.FromArgb(255 - pixelColor.R, 255 - pixelColor.G, 255 - pixelColor.B))
                Next
            Next
            My.Forms.frmRadioInfo.picRadioInfo_0.Width = ChannelParameters.ChannelRestoreIndex
            My.Forms.frmRadioInfo.picRadioInfo_0.Height = ChannelParameters.ChannelBackupCount
            ' The bitmap placed in the picture box stays owned by it and is disposed on the next
            ' call; the other two are disposed here.
            If bRevOp Then
                If My.Forms.frmRadioInfo.picRadioInfo_0.Image IsNot Nothing Then
                    My.Forms.frmRadioInfo.picRadioInfo_0.Image.Dispose()
                End If
                My.Forms.frmRadioInfo.picRadioInfo_0.Image = bmpRevOp
                bmpOrg.Dispose()
                bmpConvert.Dispose()
            Else
                If My.Forms.frmRadioInfo.picRadioInfo_0.Image IsNot Nothing Then
                    My.Forms.frmRadioInfo.picRadioInfo_0.Image.Dispose()
                End If
                My.Forms.frmRadioInfo.picRadioInfo_0.Image = bmpOrg
                bmpConvert.Dispose()
                bmpRevOp.Dispose()
            End If
            My.Forms.frmRadioInfo.picRadioInfo_0.Visible = True
        Else
            My.Forms.frmRadioInfo.picRadioInfo_0.Visible = False
        End If
        ShowPreviewImage = True

    End Function


    '打开上电图标*.bin时，*.bmp, *.jpg转换*.bin
    Public Function LoadMonoBitmap(ByVal strFilePath As String, ByVal iRow As Integer, ByVal iCol As Integer) As Boolean

        ' Converts an image of exactly iCol by iRow pixels to one bit per pixel (black when gray
        ' is below 128) and, for 128x64 only, repacks it into MonoTileBuffer. Returns False only
        ' on a size mismatch. Any other size shows a message, leaves MonoTileBuffer untouched and
        ' still returns True.
        Dim arrImage() As Byte
        Dim bmpOrg As Bitmap
        Dim bmpConvert As Bitmap
        Dim ms As MemoryStream
        Dim pixelColor As Color
        Dim nGray As Integer
        Dim x As Integer
        Dim y As Integer
        Dim arrBin() As Byte
        Dim m, n, index As Integer

        '转换为*.bin
        arrImage = File.ReadAllBytes(strFilePath) '缓冲
        ms = New MemoryStream(arrImage) '内存字节流
        Using imgSrc As Image = Image.FromStream(ms)
            bmpOrg = New Bitmap(imgSrc)
        End Using
        ' Or evaluates both sides, so either dimension differing rejects the image; the message
        ' ends with the expected width * height.
        If bmpOrg.Width <> iCol Or bmpOrg.Height <> iRow Then
            bmpOrg.Dispose()
            MsgBox(StringTable.Texts(1504) & iCol & " * " & iRow, MsgBoxStyle.Critical, StringTable.Texts(70))
            Return False
        End If
        bmpConvert = New Bitmap(bmpOrg.Width, bmpOrg.Height)
        For x = 0 To bmpOrg.Width - 1
            For y = 0 To bmpOrg.Height - 1
                pixelColor = bmpOrg.GetPixel(x, y)
                '色彩转换为灰度
                nGray = CInt(pixelColor.R * 0.299 + pixelColor.G * 0.587 + pixelColor.B * 0.114)
                '灰度量化为二值
                If nGray < 128 Then
                    bmpConvert.SetPixel(x, y, Color.Black)
                Else
                    bmpConvert.SetPixel(x, y, Color.White)
                End If
            Next
        Next
        ' The preview reads RecentFilePaths(0), not strFilePath, and chkRadioInfo_8 chooses the
        ' inverted view.
        ShowPreviewImage(My.Forms.frmRadioInfo.chkRadioInfo_8.Checked)
        ' ReDim zero-fills, so only black pixels need setting. Bits go row by row, most
        ' significant first: pixel (n, m) has bit index m*Width+n. For 128x64, 8192 bits give 1024
        ' bytes; pixel (10, 1) has index 138 and lands in byte 17 at bit 7 - 2 = 5.
        ReDim arrBin((bmpConvert.Width * bmpConvert.Height) \ 8 - 1)
        index = 0
        For m = 0 To bmpConvert.Height - 1
            For n = 0 To bmpConvert.Width - 1
                If bmpConvert.GetPixel(n, m).ToArgb() = (Color.Black).ToArgb Then
                    arrBin(index \ 8) = CByte(arrBin(index \ 8) Or (1 << (7 - index Mod 8)))
                End If
                index = index + 1
            Next
        Next

        If iRow = &H40 And iCol = &H80 Then
            ' arrConv(j, i) is byte i of image row j, with 16 bytes per 128-pixel row, filled in
            ' order so that arrConv(j, i) = arrBin(j*16 + i).
            Dim arrConv(&H40 - 1, &H10 - 1) As Byte
            Dim i, j, k As Integer
            k = 0
            j = 0
            Do
                i = 0
                Do
                    arrConv(j, i) = arrBin(k)
                    k = k + 1
                    i = i + 1
                Loop While i <= (&H10 - 1)
                j = j + 1
            Loop While j <= (&H40 - 1)
            k = 0
            Dim row, col As Integer
            Dim rowMod, colDivide, rowDivide As Integer
            row = 0
            ' Transposes into vertical pages. For page row (0..7) and column col, output bit i
            ' comes from image row row*8+i, byte col\8, bit rowDivide = 7 - col Mod 8. Example:
            ' pixel x=10, y=13 is in page 1 with i=5; it is read from arrConv(13, 1) bit 5 and
            ' sets bit 5 of MonoTileBuffer(1*128+10) = MonoTileBuffer(138).
            Do
                col = 0
                Do
                    rowMod = 0            '当前8行数据组合
                    colDivide = col \ 8
                    rowDivide = 7 - col Mod 8
                    i = 0
                    Do
                        If (arrConv(row * 8 + i, colDivide) And (1 << rowDivide)) <> 0 Then
                            rowMod = rowMod Or (1 << i)
                        End If
                        i = i + 1
                    Loop While i <= (8 - 1)
                    MonoTileBuffer(k) = CByte(rowMod)
                    k = k + 1
                    col = col + 1
                Loop While col <= (&H80 - 1)
                row = row + 1
            Loop While row <= (&H8 - 1)
            ' A successful conversion enables and ticks chkRadioInfo_7, and ticks chkRadioInfo_3
            ' only while it is visible; the colour loader does the same.
            My.Forms.frmRadioInfo.chkRadioInfo_7.Enabled = True
            My.Forms.frmRadioInfo.chkRadioInfo_7.Checked = True
            If My.Forms.frmRadioInfo.chkRadioInfo_3.Visible = True Then
                My.Forms.frmRadioInfo.chkRadioInfo_3.Checked = True
            End If
        Else
            MsgBox("写频软件未支持的图像尺寸! 请更新写频软件!", MsgBoxStyle.Critical, StringTable.Texts(70))
        End If

        If bmpConvert IsNot Nothing Then
            bmpConvert.Dispose()
        End If
        If bmpOrg IsNot Nothing Then
            bmpOrg.Dispose()
        End If

        LoadMonoBitmap = True

    End Function

    '打开上电图标*.rgb时，*.bmp, *.jpg转换*.rgb
    Public Function LoadRgb565Bitmap(ByVal strFilePath As String, ByVal iRow As Integer, ByVal iCol As Integer) As Boolean

        ' Converts an image of exactly iCol by iRow pixels to RGB565, shows it in the preview, and
        ' copies its bytes into the buffer for 160x128, 160x80, 128x128 or 240x320. Returns False
        ' only on a size mismatch; other sizes get a message and still return True.
        Dim arrImage() As Byte
        Dim bmpOrg As Bitmap
        Dim bmpConvert As Bitmap
        Dim ms As MemoryStream
        Dim i As Integer
        Dim cache As Byte

        '转换为*.rgb
        My.Forms.frmRadioInfo.picRadioInfo_0.Visible = False
        arrImage = File.ReadAllBytes(strFilePath) '缓冲
        ms = New MemoryStream(arrImage) '内存字节流
        Using imgSrc As Image = Image.FromStream(ms)
            bmpOrg = New Bitmap(imgSrc)
        End Using
        ' Cloning to Format16bppRgb565 does the colour reduction to 5 bits red, 6 green and 5 blue
        ' per pixel.
        bmpConvert = bmpOrg.Clone(New Rectangle(0, 0, bmpOrg.Width, bmpOrg.Height), Imaging.PixelFormat.Format16bppRgb565)
        If bmpOrg.Width <> iCol Or bmpOrg.Height <> iRow Then
            bmpOrg.Dispose()
            bmpConvert.Dispose()
            MsgBox(StringTable.Texts(1504) & iCol & " * " & iRow, MsgBoxStyle.Critical, StringTable.Texts(70))
            Return False
        End If
        bmpOrg.Dispose()
        My.Forms.frmRadioInfo.picRadioInfo_0.Width = iCol
        My.Forms.frmRadioInfo.picRadioInfo_0.Height = iRow
        If My.Forms.frmRadioInfo.picRadioInfo_0.Image IsNot Nothing Then
            My.Forms.frmRadioInfo.picRadioInfo_0.Image.Dispose()
        End If
        ' The picture box takes ownership of bmpConvert, and this same bitmap is then read through
        ' LockBits below.
        My.Forms.frmRadioInfo.picRadioInfo_0.Image = bmpConvert
        My.Forms.frmRadioInfo.picRadioInfo_0.Visible = True

        'Lock the bits to get a pointer to the bitmap's memory area
        Dim bmData As System.Drawing.Imaging.BitmapData = bmpConvert.LockBits(New Rectangle(0, 0, bmpConvert.Width, bmpConvert.Height), Imaging.ImageLockMode.ReadOnly, bmpConvert.PixelFormat)
        Dim bytesPerPixel As Int32 = Image.GetPixelFormatSize(bmpConvert.PixelFormat) \ 8
        ' Stride is the row length rounded up to 4 bytes. For widths 160, 128 and 240, rows of
        ' 320, 256 and 480 bytes need no padding, so byteCount is width*height*2. For example,
        ' 320*128 = 40960 for 160x128, exactly the size of Pixels160x128.
        Dim byteCount As Int32 = bmData.Stride * bmData.Height
        Dim arrOrg(byteCount - 1) As Byte

        'Copy the RGB values into the array.
        System.Runtime.InteropServices.Marshal.Copy(bmData.Scan0, arrOrg, 0, byteCount)

        'Unlock the bits.
        bmpConvert.UnlockBits(bmData)

        ' Each 16-bit pixel sits in memory low byte first; swapping every pair gives high byte
        ' first. Pure red &HF800 is read as 00 F8 and becomes F8 00.
        i = 0
        Do While i <= (arrOrg.Count - 2)
            cache = arrOrg(i + 1)
            arrOrg(i + 1) = arrOrg(i)
            arrOrg(i) = cache
            i = i + 2
        Loop

        ' iRow is height and iCol width, so &H80 rows by &HA0 columns means 160 wide by 128 tall.
        ' Each branch copies exactly its target buffer's length from arrOrg, which fits because
        ' the size check already fixed the dimensions.
        If iRow = &H80 AndAlso iCol = &HA0 Then
            Dim j As Integer
            j = 0
            Do While j <= (Pixels160x128.Count - 1)
                Pixels160x128(j) = arrOrg(j)
                j = j + 1
            Loop
            My.Forms.frmRadioInfo.chkRadioInfo_7.Enabled = True
            My.Forms.frmRadioInfo.chkRadioInfo_7.Checked = True
            If My.Forms.frmRadioInfo.chkRadioInfo_3.Visible = True Then
                My.Forms.frmRadioInfo.chkRadioInfo_3.Checked = True
            End If
        ElseIf iRow = &H50 AndAlso iCol = &HA0 Then
            Dim j As Integer
            j = 0
            Do While j <= (Pixels160x80.Count - 1)
                Pixels160x80(j) = arrOrg(j)
                j = j + 1
            Loop
            My.Forms.frmRadioInfo.chkRadioInfo_7.Enabled = True
            My.Forms.frmRadioInfo.chkRadioInfo_7.Checked = True
            If My.Forms.frmRadioInfo.chkRadioInfo_3.Visible = True Then
                My.Forms.frmRadioInfo.chkRadioInfo_3.Checked = True
            End If
        ElseIf iRow = &H80 AndAlso iCol = &H80 Then
            Dim j As Integer
            j = 0
            Do While j <= (Pixels128x128.Count - 1)
                Pixels128x128(j) = arrOrg(j)
                j = j + 1
            Loop
            My.Forms.frmRadioInfo.chkRadioInfo_7.Enabled = True
            My.Forms.frmRadioInfo.chkRadioInfo_7.Checked = True
            If My.Forms.frmRadioInfo.chkRadioInfo_3.Visible = True Then
                My.Forms.frmRadioInfo.chkRadioInfo_3.Checked = True
            End If
        ElseIf iRow = &H140 AndAlso iCol = &HF0 Then
            Dim j As Integer
            j = 0
            Do While j <= (Pixels240x320.Count - 1)
                Pixels240x320(j) = arrOrg(j)
                j = j + 1
            Loop
            My.Forms.frmRadioInfo.chkRadioInfo_7.Enabled = True
            My.Forms.frmRadioInfo.chkRadioInfo_7.Checked = True
            If My.Forms.frmRadioInfo.chkRadioInfo_3.Visible = True Then
                My.Forms.frmRadioInfo.chkRadioInfo_3.Checked = True
            End If
        Else
            MsgBox("写频软件未支持的图像尺寸! 请更新写频软件!", MsgBoxStyle.Critical, StringTable.Texts(70))
        End If

        Return True

    End Function

    Public Function PickPictureFile() As Boolean

        ' Lets the user pick one image and loads it as mono (BMP) or colour (JPG), depending on
        ' ChannelBackupPath. Returns True when the dialog closes normally, whether or not a file
        ' was chosen or the load succeeded. Any exception raised here or in the loaders it calls
        ' jumps to ERR1, which returns False.
        Dim dlgFile As OpenFileDialog
        Dim arrFilePath() As String

        dlgFile = New OpenFileDialog()

        On Error GoTo ERR1

        With dlgFile
            ' Under Option Compare Text this comparison ignores case, so "bmp" also selects the
            ' mono path.
            If ChannelParameters.ChannelBackupPath = "BMP" Then
                .Filter = "BMP files (*.bmp)|*.bmp"
            Else
                .Filter = "JPG files (*.jpg)|*.jpg"
            End If
            .FilterIndex = 1
            .InitialDirectory = Path.GetDirectoryName(RadioMain.RecentFilePaths(0))
            If ChannelParameters.ChannelBackupPath = "BMP" Then
                ' The title ends with the expected width * height.
                .Title = StringTable.Texts(1502) & ChannelParameters.ChannelRestoreIndex & " * " & ChannelParameters.ChannelBackupCount
            Else
                .Title = StringTable.Texts(1503) & ChannelParameters.ChannelRestoreIndex & " * " & ChannelParameters.ChannelBackupCount
            End If
            .Multiselect = False   '选择多文件
            .ReadOnlyChecked = False
            .ShowReadOnly = False
        End With

        If dlgFile.ShowDialog() = DialogResult.OK Then
            arrFilePath = dlgFile.FileNames
            ' Keeps only the first selected name; with Multiselect off there is only one.
            ReDim Preserve arrFilePath(0)
            ' Stored before loading because ShowPreviewImage rereads this entry when the mono
            ' loader calls it.
            RadioMain.RecentFilePaths(0) = arrFilePath(0)
            My.Forms.frmRadioInfo.lblRadioInfo_19.Text = Path.GetFileName(RadioMain.RecentFilePaths(0))
            If ChannelParameters.ChannelBackupPath = "BMP" Then
                LoadMonoPicture(RadioMain.RecentFilePaths(0))
            Else
                LoadColorPicture(RadioMain.RecentFilePaths(0))
            End If
        End If

        dlgFile.Dispose()

        Return True

' Reached by any runtime error after On Error, including an unreadable image; the dialog is still
' disposed before the hint is shown.
ERR1:
        dlgFile.Dispose()
        ErrorHint.ShowErrorHint("modBmpConvert->OpenPwrOnPicture")
        Return False

    End Function

End Module
