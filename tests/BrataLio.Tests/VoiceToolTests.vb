<Collection("Program")>
Public Class VoiceToolTests

    <Fact>
    Public Sub RecordingExportDecodesTheDataAfterTheHeaderAndKeepsARecordingItCannotConvert()
        FetchRadioModel()
        InitSoftSet()
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "adpcm_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        Dim bytRec(79) As Byte
        bytRec(0) = &H40 : bytRec(1) = &H1F
        System.Text.Encoding.ASCII.GetBytes("REC00001").CopyTo(bytRec, 16)
        For i As Integer = 64 To 79
            bytRec(i) = &H77
        Next
        File.WriteAllBytes(Path.Combine(strDir, "good.LYC"), bytRec)
        File.WriteAllBytes(Path.Combine(strDir, "short.LYC"), New Byte(69) {})
        Dim frm As frmAdpcm = Global.BrataLio.My.MyProject.Forms.frmAdpcm
        frm.Show()
        ' The folder and button as picking a folder leaves them.
        frm.lblAdpcm_1.Text = strDir & "\"
        frm.btnAdpcm_1.Enabled = True

        frm.btnAdpcm_1.PerformClick()
        frm.Close()

        Dim bytWav() As Byte = File.ReadAllBytes(Directory.GetFiles(strDir, "*.wav").Single())
        Assert.Equal(44 + 16 * 4, bytWav.Length)
        ' Code 7 at step 7 adds 7 \ 8 + 7 + 7 \ 2 + 7 \ 4 = 11 to the first sample.
        Assert.Equal(11, CInt(bytWav(44)))
        Assert.False(File.Exists(Path.Combine(strDir, "good.LYC")))
        Assert.True(File.Exists(Path.Combine(strDir, "short.LYC")))
        Directory.Delete(strDir, True)
    End Sub

End Class
