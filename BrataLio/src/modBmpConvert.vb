' Loads the power-on picture the user picks and turns it into fixed-size byte buffers.
' OpenPwrOnPicture chooses a BMP or JPG file according to gstrWrExtPicSort, stores its path in
' gstrOpenPwrOnFileAddr(0) and hands it to BmpConvert_OpenBmpFile or BmpConvert_OpenJpgFile with
' the expected size giWrExtPicSizeRow by giWrExtPicSizeCol. The BMP path thresholds the picture to
' black and white, packs it at one bit per pixel and, for 128 by 64, reorders it into 8 bands of
' vertical bytes in arrgbytBmpFileBuf_128_64. The JPG path converts to RGB565 with each pixel's
' bytes swapped, filling the 160 by 128 or 128 by 128 buffer. Both paths preview in picRadioInfo_0
' and, on a supported size, tick chkRadioInfo_7 and, when it is visible, chkRadioInfo_3.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices

Module modBmpConvert
    Public arrgbytBmpFileBuf() As Byte 'bmp图片缓冲区'
    ''' <summary>
    ''' 1024 bytes: 128 x 64 pixels at one bit each, in the band order built by
    ''' BmpConvert_FetchBmpDat.
    ''' </summary>
    Public arrgbytBmpFileBuf_128_64(0 To 128 * 64 \ 8 - 1) As Byte
    ''' <summary>
    ''' Two bytes per pixel, high byte first after the swap in BmpConvert_FetchJpgDat: 32768 bytes
    ''' here and 40960 for 160 by 128.
    ''' </summary>
    Public arrgbytJpgFileBuf_128_128(0 To 128 * 128 * 2 - 1) As Byte
    Public arrgbytJpgFileBuf_160_128(0 To 160 * 128 * 2 - 1) As Byte

    ''' <summary>
    ''' Returns False only when the file is missing; the result of BmpConvert_FetchBmpDat, including
    ''' a size mismatch, is not passed on.
    ''' </summary>
    Public Function BmpConvert_OpenBmpFile(ByVal strFilePath As String) As Boolean
        BmpConvert_OpenBmpFile = True

        If My.Computer.FileSystem.FileExists(strFilePath) Then
            BmpConvert_FetchBmpDat(strFilePath, giWrExtPicSizeRow, giWrExtPicSizeCol)
        Else
            BmpConvert_OpenBmpFile = False
        End If
    End Function

    Public Function BmpConvert_OpenJpgFile(ByVal strFilePath As String) As Boolean
        BmpConvert_OpenJpgFile = True

        If My.Computer.FileSystem.FileExists(strFilePath) Then
            BmpConvert_FetchJpgDat(strFilePath, giWrExtPicSizeRow, giWrExtPicSizeCol)
        Else
            BmpConvert_OpenJpgFile = False
        End If
    End Function


    ''' <summary>
    ''' Rebuilds the preview from the stored power-on path. When bRevOp is set it shows the
    ''' thresholded picture with black and white swapped; otherwise it shows the original picture
    ''' unchanged.
    ''' </summary>
    Public Function BmpConvert_BmpShowOp(ByVal bRevOp As Boolean) As Boolean
        If My.Computer.FileSystem.FileExists(gstrOpenPwrOnFileAddr(0)) Then
            Dim OriPic As Bitmap
            ' Copying into a new Bitmap and disposing the one opened from the file keeps the file
            ' from staying locked.
            Using SrcPic As New Bitmap(gstrOpenPwrOnFileAddr(0))
                OriPic = New Bitmap(SrcPic)
            End Using
            Dim BlackWhitePic As New Bitmap(OriPic.Width, OriPic.Height)
            Dim grayInt As Integer
            For i As Integer = 0 To OriPic.Width - 1
                For j As Integer = 0 To OriPic.Height - 1
                    With OriPic.GetPixel(i, j)
                        ' Weighted brightness 0.299 R + 0.587 G + 0.114 B, rounded to an integer;
                        ' anything below 128 becomes black. Pure red gives 76 and turns black,
                        ' while pure green gives 150 and turns white.
                        grayInt = .R * 0.299 + .G * 0.587 + .B * 0.114
                        If grayInt < 128 Then
                            BlackWhitePic.SetPixel(i, j, Color.Black)
                        Else
                            BlackWhitePic.SetPixel(i, j, Color.White)
                        End If
                    End With
                Next
            Next

            Dim RevBlackWhitePic As New Bitmap(BlackWhitePic.Width, BlackWhitePic.Height)
            For i As Integer = 0 To BlackWhitePic.Width - 1
                For j As Integer = 0 To BlackWhitePic.Height - 1
                    With BlackWhitePic.GetPixel(i, j)
                        ' Taking 255 minus each channel swaps black and white.
                        RevBlackWhitePic.SetPixel(i, j, Color.FromArgb(255 - .R, 255 - .G, 255 - .B))
                    End With
                Next
            Next
            BlackWhitePic.Dispose()

            frmRadioInfo.picRadioInfo_0.Width = giWrExtPicSizeCol : frmRadioInfo.picRadioInfo_0.Height = giWrExtPicSizeRow
            ' The old image is disposed only after the box holds the new one, and whichever new
            ' bitmap is not shown is disposed.
            Dim OldPic As Image = frmRadioInfo.picRadioInfo_0.Image
            If bRevOp Then
                frmRadioInfo.picRadioInfo_0.Image = RevBlackWhitePic
                OriPic.Dispose()
            Else
                frmRadioInfo.picRadioInfo_0.Image = OriPic
                RevBlackWhitePic.Dispose()
            End If
            If OldPic IsNot Nothing Then OldPic.Dispose()
            frmRadioInfo.picRadioInfo_0.Visible = True
        Else
            frmRadioInfo.picRadioInfo_0.Visible = False
        End If

        BmpConvert_BmpShowOp = True
    End Function

    ''' <summary>
    ''' Rejects a picture whose size differs from iCol by iRow with a message and returns False;
    ''' otherwise it builds the bit data. Sizes other than 128 by 64 are only reported and still
    ''' return True.
    ''' </summary>
    Public Function BmpConvert_FetchBmpDat(ByVal strFilePath As String, ByVal iRow As Integer, ByVal iCol As Integer) As Boolean
        '方法一'
        Dim OriPic As New Bitmap(strFilePath)
        If (OriPic.Width <> iCol) Or (OriPic.Height <> iRow) Then
            MsgBox(mstrSoftFace(1504) & iCol & " * " & iRow, MsgBoxStyle.Critical, mstrSoftFace(70))

            OriPic.Dispose()
            Return False
        End If

        Dim BlackWhitePic As New Bitmap(OriPic.Width, OriPic.Height)

        'PIC BLACK WHITE TRANSFORM'
        Dim grayInt As Integer

        For i As Integer = 0 To OriPic.Width - 1
            For j As Integer = 0 To OriPic.Height - 1
                With OriPic.GetPixel(i, j)
                    grayInt = .R * 0.299 + .G * 0.587 + .B * 0.114
                    If grayInt < 128 Then
                        BlackWhitePic.SetPixel(i, j, Color.Black)
                    Else
                        BlackWhitePic.SetPixel(i, j, Color.White)
                    End If
                End With
            Next
        Next

        OriPic.Dispose()
        ' The preview reopens gstrOpenPwrOnFileAddr(0), not strFilePath; the two are the same file
        ' when the call comes through OpenPwrOnPicture.
        BmpConvert_BmpShowOp(frmRadioInfo.chkRadioInfo_8.Checked)

        'CONVERT BLACK WHITE PIC TO BMP DATA '
        Dim arrgbytBmpBuf(0 To (BlackWhitePic.Width * BlackWhitePic.Height \ 8) - 1) As Byte
        ' Packs pixels row by row, with the leftmost pixel in the top bit and 1 for black: pixel
        ' (x, y) is bit 7 - (n Mod 8) of byte n \ 8, where n = y * Width + x.
        Dim iBufAddr As Integer = 0

        For j As Integer = 0 To BlackWhitePic.Height - 1
            For i As Integer = 0 To BlackWhitePic.Width - 1
                If BlackWhitePic.GetPixel(i, j).ToArgb = Color.Black.ToArgb Then
                    arrgbytBmpBuf(iBufAddr \ 8) = arrgbytBmpBuf(iBufAddr \ 8) Or (1 << (7 - (iBufAddr Mod 8)))
                End If

                iBufAddr = iBufAddr + 1
            Next
        Next
        BlackWhitePic.Dispose()

        '转换成屏幕字节序'
        If (iRow = (64)) And (iCol = (128)) Then
            Dim iLcty As Integer
            Dim iCltx As Integer
            Dim snCnt As Integer
            ' First splits the packed data into 64 rows of 16 bytes.
            Dim arrgbytSnBuf(0 To 63, 0 To 15) As Byte

            snCnt = 0
            iLcty = 0
            While iLcty <> 64
                iCltx = 0
                While iCltx <> 16
                    arrgbytSnBuf(iLcty, iCltx) = arrgbytBmpBuf(snCnt)
                    snCnt = snCnt + 1
                    iCltx = iCltx + 1
                End While
                iLcty = iLcty + 1
            End While

            ' Then writes 8 bands of 128 bytes: for band b and column c, bit i of the output byte
            ' is pixel (c, 8b + i), with the top row in the lowest bit. For example, a black pixel
            ' at x 10, y 19 is read from row 19, byte 1, bit 5 and lands in byte 2 * 128 + 10 =
            ' 266 as bit 3.
            snCnt = 0
            iCltx = 0
            While iCltx <> 8
                iLcty = 0
                While iLcty <> 128
                    Dim tmp As Byte = 0
                    Dim iByteIn As Integer = iLcty \ 8
                    Dim iBitIn As Integer = 7 - (iLcty Mod 8)
                    Dim i As Integer
                    For i = 0 To 7
                        If arrgbytSnBuf(iCltx * 8 + i, iByteIn) And (CByte(1) << iBitIn) Then
                            tmp = CType(tmp Or (CByte(1) << i), Byte)
                        End If
                    Next
                    arrgbytBmpFileBuf_128_64(snCnt) = tmp

                    snCnt = snCnt + 1
                    iLcty += 1
                End While
                iCltx += 1
            End While

            frmRadioInfo.chkRadioInfo_7.Enabled = True
            frmRadioInfo.chkRadioInfo_7.Checked = True

            If frmRadioInfo.chkRadioInfo_3.Visible Then
                frmRadioInfo.chkRadioInfo_3.Checked = True
            End If
        Else
            MsgBox("写频软件未支持的图像尺寸! 请更新写频软件!", MsgBoxStyle.Critical, mstrSoftFace(70))
        End If

        BmpConvert_FetchBmpDat = True
    End Function

    ''' <summary>
    ''' Unlike the BMP path, the size check comes after conversion, and both bitmaps are disposed on
    ''' a mismatch.
    ''' </summary>
    Public Function BmpConvert_FetchJpgDat(ByVal strFilePath As String, ByVal iRow As Integer, ByVal iCol As Integer) As Boolean
        '方法一'
        frmRadioInfo.picRadioInfo_0.Visible = False
        ' The Clone with Format16bppRgb565 below converts every pixel to 5-6-5 bit colour in a
        ' single call.
        Dim OriPic As New Bitmap(strFilePath)

        '将rgb24色转换为rgb565色'
        Dim BlackWhitePic As Bitmap = OriPic.Clone(New Rectangle(0, 0, OriPic.Width, OriPic.Height), Imaging.PixelFormat.Format16bppRgb565)

        If (OriPic.Width <> iCol) Or (OriPic.Height <> iRow) Then
            MsgBox(mstrSoftFace(1504) & iCol & " * " & iRow, MsgBoxStyle.Critical, mstrSoftFace(70))

            BlackWhitePic.Dispose()
            OriPic.Dispose()
            Return False
        End If
        OriPic.Dispose()

        frmRadioInfo.picRadioInfo_0.Width = iCol : frmRadioInfo.picRadioInfo_0.Height = (iRow)
        ' The converted bitmap stays in use as the preview, so it is not disposed here.
        frmRadioInfo.picRadioInfo_0.Image = BlackWhitePic
        frmRadioInfo.picRadioInfo_0.Visible = True

        ' Copies the locked pixel memory out in one block. At 2 bytes per pixel a 160- or
        ' 128-pixel row is 320 or 256 bytes, both multiples of 4, so the stride adds no padding
        ' and the copy is exactly 2 x width x height bytes.
        Dim imagedata As BitmapData = BlackWhitePic.LockBits(New Rectangle(0, 0, BlackWhitePic.Width, BlackWhitePic.Height), Imaging.ImageLockMode.ReadOnly, BlackWhitePic.PixelFormat)
        Dim bytesPerPixel As Integer = Image.GetPixelFormatSize(BlackWhitePic.PixelFormat) \ 8
        Dim byteCount As Integer = imagedata.Stride * imagedata.Height
        Dim pixels(0 To byteCount - 1) As Byte
        Marshal.Copy(imagedata.Scan0, pixels, 0, byteCount)
        BlackWhitePic.UnlockBits(imagedata)

        Dim jj As Integer
        Dim tmpByte As Byte
        ' Pixels sit in memory low byte first; swapping each pair stores them high byte first, so
        ' pure red 0xF800 becomes F8 00.
        For jj = 0 To pixels.Count - 1 Step 2
            tmpByte = pixels(jj + 1)
            pixels(jj + 1) = pixels(jj)
            pixels(jj) = tmpByte
        Next

        ' Only 160 by 128 and 128 by 128 are stored; the size check above has already made iRow
        ' and iCol the picture's own size.
        If (iRow = (128)) And (iCol = (160)) Then
            Dim iiii As Integer
            For iiii = 0 To arrgbytJpgFileBuf_160_128.Count - 1
                arrgbytJpgFileBuf_160_128(iiii) = pixels(iiii)
            Next

            frmRadioInfo.chkRadioInfo_7.Enabled = True
            frmRadioInfo.chkRadioInfo_7.Checked = True

            If frmRadioInfo.chkRadioInfo_3.Visible Then
                frmRadioInfo.chkRadioInfo_3.Checked = True
            End If
        ElseIf (iRow = (128)) And (iCol = (128)) Then
            Dim iiii As Integer
            For iiii = 0 To arrgbytJpgFileBuf_128_128.Count - 1
                arrgbytJpgFileBuf_128_128(iiii) = pixels(iiii)
            Next

            frmRadioInfo.chkRadioInfo_7.Enabled = True
            frmRadioInfo.chkRadioInfo_7.Checked = True

            If frmRadioInfo.chkRadioInfo_3.Visible Then
                frmRadioInfo.chkRadioInfo_3.Checked = True
            End If
        Else
            MsgBox("写频软件未支持的图像尺寸! 请更新写频软件!", MsgBoxStyle.Critical, mstrSoftFace(70))

        End If

        BmpConvert_FetchJpgDat = True
    End Function

    ''' <summary>
    ''' Lets the user pick the picture, with a filter and title set by gstrWrExtPicSort and the
    ''' expected size, then loads it. Cancelling still returns True, and any error is reported
    ''' through ShowErr and returns False.
    ''' </summary>
    Public Function OpenPwrOnPicture() As Boolean
        Dim openFile As System.Windows.Forms.OpenFileDialog
        Dim filesSelectedToOpen() As String

        openFile = New System.Windows.Forms.OpenFileDialog
        On Error GoTo FindPwrOnPicture_error

        With openFile
            If (gstrWrExtPicSort = "BMP") Then
                .Filter = "BMP files (*.bmp)|*.bmp"
            Else
                .Filter = "JPG files (*.jpg)|*.jpg"
            End If
            .FilterIndex = 1

            ' The dialog opens in the folder of the previously chosen picture.
            .InitialDirectory = Path.GetDirectoryName(gstrOpenPwrOnFileAddr(0))

            If (gstrWrExtPicSort = "BMP") Then
                .Title = mstrSoftFace(1502) & giWrExtPicSizeCol & " * " & giWrExtPicSizeRow
            Else
                .Title = mstrSoftFace(1503) & giWrExtPicSizeCol & " * " & giWrExtPicSizeRow
            End If
            .Multiselect = False
            .ReadOnlyChecked = False
            .ShowReadOnly = False
        End With

        If openFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            filesSelectedToOpen = openFile.FileNames
            ' Keeps only the first selected name.
            ReDim Preserve filesSelectedToOpen(0)

            ' The path is stored before loading because BmpConvert_BmpShowOp reads the preview
            ' from gstrOpenPwrOnFileAddr(0).
            gstrOpenPwrOnFileAddr(0) = filesSelectedToOpen(0)
            frmRadioInfo.lblRadioInfo_19.Text = Path.GetFileName(gstrOpenPwrOnFileAddr(0))

            If (gstrWrExtPicSort = "BMP") Then
                BmpConvert_OpenBmpFile(gstrOpenPwrOnFileAddr(0))
            Else
                BmpConvert_OpenJpgFile(gstrOpenPwrOnFileAddr(0))
            End If
        End If

        OpenPwrOnPicture = True
        Exit Function

FindPwrOnPicture_error:
        ShowErr("modBmpConvert->OpenPwrOnPicture")
        OpenPwrOnPicture = False
    End Function
End Module
