' Loads a user-chosen picture, checks that its size matches the dimensions in RadioConfig, and
' converts it into a fixed-size frame buffer: a 1-bit, page-ordered frame for monochrome pictures
' or a byte-swapped RGB565 frame for colour ones. OpenPowerOnPicture is the entry point. It stores
' the chosen path in DelayUtil.PictureFilePaths(0), then routes through LoadBlackWhiteImage when
' RadioConfig.ExportFolderPath equals "BMP" (case-insensitively, under Option Compare Text) and
' through LoadColorImage otherwise. Throughout, ExportStartOffset serves as the height in rows and
' ExportEndOffset as the width in columns. Each converter also updates the preview box and
' checkboxes on frmRadioInfo.
Option Compare Text

Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Module BitmapModule

    Public ImageBuffer() As Byte
    ''' <summary>
    ''' Each buffer is sized exactly for one display: 128 * 64 / 8 = 1024 bytes at one bit per
    ''' pixel, and width * height * 2 bytes for each RGB565 frame, for example 160 * 128 * 2 =
    ''' 40960. A conversion overwrites the whole matching buffer and leaves the others as they were.
    ''' </summary>
    Public MonoFrame128x64(1023) As Byte
    Public Rgb565Frame128x128(32767) As Byte
    Public Rgb565Frame160x128(40959) As Byte
    Public Rgb565Frame160x80(25599) As Byte
    Public Rgb565Frame320x240(153599) As Byte

    ''' <summary>
    ''' Returns True whenever the file exists, even if ConvertToMonoFrame then rejects the image
    ''' size.
    ''' </summary>
    Public Function LoadBlackWhiteImage(ByVal strFilePath As String) As Boolean
        Dim bResult As Boolean = True
        If My.Computer.FileSystem.FileExists(strFilePath) Then
            ConvertToMonoFrame(strFilePath, RadioConfig.ExportStartOffset, RadioConfig.ExportEndOffset)
        Else
            bResult = False
        End If
        Return bResult
    End Function

    ''' <summary>
    ''' As with the monochrome loader, the result reflects only whether the file exists.
    ''' </summary>
    Public Function LoadColorImage(ByVal strFilePath As String) As Boolean
        Dim bResult As Boolean = True
        If My.Computer.FileSystem.FileExists(strFilePath) Then
            ConvertToRgb565Frame(strFilePath, RadioConfig.ExportStartOffset, RadioConfig.ExportEndOffset)
        Else
            bResult = False
        End If
        Return bResult
    End Function

    ''' <summary>
    ''' Shows a preview of DelayUtil.PictureFilePaths(0) in picRadioInfo_0, or hides the box if that
    ''' file is missing. It builds a thresholded black-and-white copy and an inverted copy of it.
    ''' When bRevOp is True the inverted copy is shown; otherwise the unmodified source image is
    ''' shown. The bitmaps that are not displayed are disposed.
    ''' </summary>
    Public Function PreviewBinarizedImage(ByVal bRevOp As Boolean) As Boolean
        If My.Computer.FileSystem.FileExists(DelayUtil.PictureFilePaths(0)) Then
            ' The file is read into memory, and the decoded image is copied into a new Bitmap
            ' before the stream closes. This leaves the file unlocked and the bitmap independent
            ' of the stream.
            Dim bFileData() As Byte = File.ReadAllBytes(DelayUtil.PictureFilePaths(0))
            Dim bmpSrc As Bitmap
            Using msSrc As New MemoryStream(bFileData), imgSrc As Image = Image.FromStream(msSrc)
                bmpSrc = New Bitmap(imgSrc)
            End Using
            Dim bmpBw As New Bitmap(bmpSrc.Width, bmpSrc.Height)
            Dim bmpRev As Bitmap
            For x As Integer = 0 To bmpSrc.Width - 1
                For y As Integer = 0 To bmpSrc.Height - 1
                    Dim clrPixel As Color = bmpSrc.GetPixel(x, y)
                    ' Luminance uses weights 0.299, 0.587 and 0.114 with a threshold of 128. Pure
                    ' red (255, 0, 0) gives 76 and becomes black; pure green gives 150 and becomes
                    ' white.
                    If CInt(clrPixel.R * 0.299 + clrPixel.G * 0.587 + clrPixel.B * 0.114) < 128 Then
                        bmpBw.SetPixel(x, y, Color.Black)
                    Else
                        bmpBw.SetPixel(x, y, Color.White)
                    End If
                Next
            Next
            bmpRev = New Bitmap(bmpBw.Width, bmpBw.Height)
            For x As Integer = 0 To bmpBw.Width - 1
                For y As Integer = 0 To bmpBw.Height - 1
                    Dim clrPixel As Color = bmpBw.GetPixel(x, y)
                    ' Every channel is inverted, so black pixels become white and white pixels
                    ' become black.
                    bmpRev.SetPixel(x, y, Color.FromArgb(255 - clrPixel.R, 255 - clrPixel.G, 255 - clrPixel.B))
                Next
            Next
            ' The box size comes from RadioConfig: width from ExportEndOffset, height from
            ' ExportStartOffset.
            My.Forms.frmRadioInfo.picRadioInfo_0.Width = RadioConfig.ExportEndOffset
            My.Forms.frmRadioInfo.picRadioInfo_0.Height = RadioConfig.ExportStartOffset
            If bRevOp Then
                ' The previous image is disposed before it is replaced so its GDI resources are
                ' released. The newly assigned bitmap now belongs to the box and is not disposed
                ' here.
                If My.Forms.frmRadioInfo.picRadioInfo_0.Image IsNot Nothing Then
                    My.Forms.frmRadioInfo.picRadioInfo_0.Image.Dispose()
                End If
                My.Forms.frmRadioInfo.picRadioInfo_0.Image = bmpRev
                bmpSrc.Dispose()
                bmpBw.Dispose()
            Else
                If My.Forms.frmRadioInfo.picRadioInfo_0.Image IsNot Nothing Then
                    My.Forms.frmRadioInfo.picRadioInfo_0.Image.Dispose()
                End If
                My.Forms.frmRadioInfo.picRadioInfo_0.Image = bmpSrc
                bmpBw.Dispose()
                bmpRev.Dispose()
            End If
            My.Forms.frmRadioInfo.picRadioInfo_0.Visible = True
        Else
            My.Forms.frmRadioInfo.picRadioInfo_0.Visible = False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Converts the file into MonoFrame128x64 when the image is exactly iCol wide and iRow high,
    ''' and otherwise shows an error and returns False. Only 128 by 64 is actually converted; any
    ''' other matching size gets an unsupported-size message but still returns True.
    ''' </summary>
    Public Function ConvertToMonoFrame(ByVal strFilePath As String, ByVal iRow As Integer, ByVal iCol As Integer) As Boolean
        Dim bFileData() As Byte = File.ReadAllBytes(strFilePath)
        Dim bmpSrc As Bitmap
        Using msSrc As New MemoryStream(bFileData), imgSrc As Image = Image.FromStream(msSrc)
            bmpSrc = New Bitmap(imgSrc)
        End Using
        If Not (bmpSrc.Width = iCol) Or Not (bmpSrc.Height = iRow) Then
            bmpSrc.Dispose()
            MsgBox(ResourceStrings.Texts(1504) & CStr(iCol) & " * " & CStr(iRow), MsgBoxStyle.Critical, ResourceStrings.Texts(70))
            Return False
        Else
            Dim bmpBw As New Bitmap(bmpSrc.Width, bmpSrc.Height)
            Dim bPixelBits() As Byte
            Dim iBitIndex As Integer
            For x As Integer = 0 To bmpSrc.Width - 1
                For y As Integer = 0 To bmpSrc.Height - 1
                    Dim clrPixel As Color = bmpSrc.GetPixel(x, y)
                    If CInt(clrPixel.R * 0.299 + clrPixel.G * 0.587 + clrPixel.B * 0.114) < 128 Then
                        bmpBw.SetPixel(x, y, Color.Black)
                    Else
                        bmpBw.SetPixel(x, y, Color.White)
                    End If
                Next
            Next
            ' The preview reads DelayUtil.PictureFilePaths(0), which OpenPowerOnPicture sets to
            ' this same file before calling in.
            PreviewBinarizedImage(My.Forms.frmRadioInfo.chkRadioInfo_8.Checked)
            ' Packs the image row by row at one bit per pixel, most significant bit first, with 1
            ' for black. At 128 by 64 each row takes 16 bytes, so pixel (10, 19) is bit 5 of byte
            ' 19 * 16 + 1 = 305.
            ReDim bPixelBits(bmpBw.Width * bmpBw.Height \ 8 - 1)
            iBitIndex = 0
            For y As Integer = 0 To bmpBw.Height - 1
                For x As Integer = 0 To bmpBw.Width - 1
                    If bmpBw.GetPixel(x, y).ToArgb() = Color.Black.ToArgb() Then
                        bPixelBits(iBitIndex \ 8) = CByte(bPixelBits(iBitIndex \ 8) Or (1 << (7 - iBitIndex Mod 8)))
                    End If
                    iBitIndex = iBitIndex + 1
                Next
            Next
            If iRow = 64 And iCol = 128 Then
                Dim iByteCol, iPixRow, iPos As Integer
                ' bRowBuf views the packed bits as 64 rows of 16 bytes.
                Dim bRowBuf(63, 15) As Byte
                iPos = 0
                For iPixRow = 0 To 63
                    For iByteCol = 0 To 15
                        bRowBuf(iPixRow, iByteCol) = bPixelBits(iPos)
                        iPos = iPos + 1
                    Next
                Next
                iPos = 0
                ' Reorders the bits into 8 pages of 8 rows. Each output byte is one column of a
                ' page, with bit 0 as the page's top row, so pixel (10, 19) lands in page 2, bit
                ' 3, output byte 2 * 128 + 10 = 266.
                For iPage As Integer = 0 To 7
                    For iX As Integer = 0 To 127
                        Dim iBit As Integer
                        Dim bPageByte As Byte = 0
                        Dim iSrcCol As Integer = iX \ 8
                        Dim iShift As Integer = 7 - iX Mod 8
                        For iBit = 0 To 7
                            If (bRowBuf(iPage * 8 + iBit, iSrcCol) And (1 << iShift)) <> 0 Then
                                bPageByte = CByte(bPageByte Or (1 << iBit))
                            End If
                        Next
                        MonoFrame128x64(iPos) = bPageByte
                        iPos = iPos + 1
                    Next
                Next
                My.Forms.frmRadioInfo.chkRadioInfo_7.Enabled = True
                My.Forms.frmRadioInfo.chkRadioInfo_7.Checked = True
                If My.Forms.frmRadioInfo.chkRadioInfo_3.Visible Then
                    My.Forms.frmRadioInfo.chkRadioInfo_3.Checked = True
                End If
            Else
                MsgBox("写频软件未支持的图像尺寸! 请更新写频软件!", MsgBoxStyle.Critical, ResourceStrings.Texts(70))
            End If
            If bmpBw IsNot Nothing Then
                bmpBw.Dispose()
            End If
            If bmpSrc IsNot Nothing Then
                bmpSrc.Dispose()
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Converts the file to 16-bit RGB565 and copies it into the buffer for its size, provided the
    ''' image is exactly iCol wide and iRow high. Supported sizes are 160x128, 160x80, 128x128, and
    ''' 240 wide by 320 high. Any other matching size gets an unsupported-size message but still
    ''' returns True.
    ''' </summary>
    Public Function ConvertToRgb565Frame(ByVal strFilePath As String, ByVal iRow As Integer, ByVal iCol As Integer) As Boolean
        My.Forms.frmRadioInfo.picRadioInfo_0.Visible = False
        Dim i As Integer
        Dim bTemp As Byte
        Dim bFileData() As Byte = File.ReadAllBytes(strFilePath)
        Dim bmpSrc As Bitmap
        Using msSrc As New MemoryStream(bFileData), imgSrc As Image = Image.FromStream(msSrc)
            bmpSrc = New Bitmap(imgSrc)
        End Using
        ' Cloning to Format16bppRgb565 performs the colour reduction. The clone is made before the
        ' size check, and it is disposed there if the size does not match.
        Dim bmp565 As Bitmap = bmpSrc.Clone(New Rectangle(0, 0, bmpSrc.Width, bmpSrc.Height), PixelFormat.Format16bppRgb565)
        If Not (bmpSrc.Width = iCol) Or Not (bmpSrc.Height = iRow) Then
            bmpSrc.Dispose()
            bmp565.Dispose()
            MsgBox(ResourceStrings.Texts(1504) & CStr(iCol) & " * " & CStr(iRow), MsgBoxStyle.Critical, ResourceStrings.Texts(70))
            Return False
        Else
            bmpSrc.Dispose()
            My.Forms.frmRadioInfo.picRadioInfo_0.Width = iCol
            My.Forms.frmRadioInfo.picRadioInfo_0.Height = iRow
            If My.Forms.frmRadioInfo.picRadioInfo_0.Image IsNot Nothing Then
                My.Forms.frmRadioInfo.picRadioInfo_0.Image.Dispose()
            End If
            ' bmp565 becomes the displayed image, so it is not disposed afterwards; the previous
            ' image is released first.
            My.Forms.frmRadioInfo.picRadioInfo_0.Image = bmp565
            My.Forms.frmRadioInfo.picRadioInfo_0.Visible = True
            Dim bmpData As BitmapData = bmp565.LockBits(New Rectangle(0, 0, bmp565.Width, bmp565.Height), ImageLockMode.ReadOnly, bmp565.PixelFormat)
            ' Stride * Height includes any row padding. For the supported widths of 128, 160 and
            ' 240 pixels at 2 bytes each, the strides are 256, 320 and 480, all multiples of 4, so
            ' there is no padding. A 160x128 image therefore yields exactly 40960 bytes, the
            ' buffer's length.
            Dim iByteCnt As Integer = bmpData.Stride * bmpData.Height
            Dim bPixels(iByteCnt - 1) As Byte
            Marshal.Copy(bmpData.Scan0, bPixels, 0, iByteCnt)
            bmp565.UnlockBits(bmpData)
            ' LockBits returns each pixel with its low byte first; swapping every pair puts the
            ' high byte first in the frame buffers.
            For i = 0 To bPixels.Count() - 2 Step 2
                bTemp = bPixels(i + 1)
                bPixels(i + 1) = bPixels(i)
                bPixels(i) = bTemp
            Next
            If iRow = 128 AndAlso iCol = 160 Then
                For j As Integer = 0 To Rgb565Frame160x128.Count() - 1
                    Rgb565Frame160x128(j) = bPixels(j)
                Next
                My.Forms.frmRadioInfo.chkRadioInfo_7.Enabled = True
                My.Forms.frmRadioInfo.chkRadioInfo_7.Checked = True
                If My.Forms.frmRadioInfo.chkRadioInfo_3.Visible Then
                    My.Forms.frmRadioInfo.chkRadioInfo_3.Checked = True
                End If
            ElseIf iRow = 80 AndAlso iCol = 160 Then
                For j As Integer = 0 To Rgb565Frame160x80.Count() - 1
                    Rgb565Frame160x80(j) = bPixels(j)
                Next
                My.Forms.frmRadioInfo.chkRadioInfo_7.Enabled = True
                My.Forms.frmRadioInfo.chkRadioInfo_7.Checked = True
                If My.Forms.frmRadioInfo.chkRadioInfo_3.Visible Then
                    My.Forms.frmRadioInfo.chkRadioInfo_3.Checked = True
                End If
            ElseIf iRow = 128 AndAlso iCol = 128 Then
                For j As Integer = 0 To Rgb565Frame128x128.Count() - 1
                    Rgb565Frame128x128(j) = bPixels(j)
                Next
                My.Forms.frmRadioInfo.chkRadioInfo_7.Enabled = True
                My.Forms.frmRadioInfo.chkRadioInfo_7.Checked = True
                If My.Forms.frmRadioInfo.chkRadioInfo_3.Visible Then
                    My.Forms.frmRadioInfo.chkRadioInfo_3.Checked = True
                End If
            ElseIf iRow = 320 AndAlso iCol = 240 Then
                For j As Integer = 0 To Rgb565Frame320x240.Count() - 1
                    Rgb565Frame320x240(j) = bPixels(j)
                Next
                My.Forms.frmRadioInfo.chkRadioInfo_7.Enabled = True
                My.Forms.frmRadioInfo.chkRadioInfo_7.Checked = True
                If My.Forms.frmRadioInfo.chkRadioInfo_3.Visible Then
                    My.Forms.frmRadioInfo.chkRadioInfo_3.Checked = True
                End If
            Else
                MsgBox("写频软件未支持的图像尺寸! 请更新写频软件!", MsgBoxStyle.Critical, ResourceStrings.Texts(70))
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Shows an open dialog for the power-on picture and loads the chosen file. The filter and
    ''' title depend on whether ExportFolderPath is "BMP", and the title appends the required width
    ''' * height from RadioConfig. Returns True once the dialog closes, including on cancel; an
    ''' error goes to L0, which logs it and returns False.
    ''' </summary>
    Public Function OpenPowerOnPicture() As Boolean
        Dim strFiles() As String
        Dim dlgOpen As New OpenFileDialog
        On Error GoTo L0
        With dlgOpen
            If RadioConfig.ExportFolderPath = "BMP" Then
                .Filter = "BMP files (*.bmp)|*.bmp"
            Else
                .Filter = "JPG files (*.jpg)|*.jpg"
            End If
            .FilterIndex = 1
            ' The dialog starts in the folder of the previously chosen picture.
            .InitialDirectory = Path.GetDirectoryName(DelayUtil.PictureFilePaths(0))
            If RadioConfig.ExportFolderPath = "BMP" Then
                .Title = ResourceStrings.Texts(1502) & CStr(RadioConfig.ExportEndOffset) & " * " & CStr(RadioConfig.ExportStartOffset)
            Else
                .Title = ResourceStrings.Texts(1503) & CStr(RadioConfig.ExportEndOffset) & " * " & CStr(RadioConfig.ExportStartOffset)
            End If
            .Multiselect = False
            .ReadOnlyChecked = False
            .ShowReadOnly = False
        End With
        If dlgOpen.ShowDialog() = DialogResult.OK Then
            strFiles = dlgOpen.FileNames
            ' Keeps only the first selected name.
            ReDim Preserve strFiles(0)
            DelayUtil.PictureFilePaths(0) = strFiles(0)
            My.Forms.frmRadioInfo.lblRadioInfo_19.Text = Path.GetFileName(DelayUtil.PictureFilePaths(0))
            If RadioConfig.ExportFolderPath = "BMP" Then
                LoadBlackWhiteImage(DelayUtil.PictureFilePaths(0))
            Else
                LoadColorImage(DelayUtil.PictureFilePaths(0))
            End If
        End If
        dlgOpen.Dispose()
        Return True
' Reached only through On Error; the normal path returns above.
L0:
        dlgOpen.Dispose()
        AppLogger.LogError("modBmpConvert->OpenPwrOnPicture")
        Return False
    End Function

End Module
