''' <summary>
''' Runs AdpcmInitOp when the form loads, and sends clicks on both buttons to one handler that picks
''' Adpcm_FetchRecFilePath or Adpcm_RecFileExport from the clicked button's Tag.
''' </summary>
Public Class frmAdpcm

    Private Sub frmAdpcm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AdpcmInitOp()
    End Sub

    Private Sub frmAdpcm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub

    Private Sub btnAdpcm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdpcm_0.Click, btnAdpcm_1.Click
        Dim ir As Integer

        ' Any nonzero giPcProgramOptMask makes every click do nothing.
        If giPcProgramOptMask Then
            Exit Sub
        End If

        ' The Tag must convert to an integer: 0 runs the path fetch, 1 the export, and any other
        ' value matches no Case, so nothing happens.
        ir = CInt(CType(sender, Windows.Forms.Button).Tag)
        Select Case ir
            Case 0
                Adpcm_FetchRecFilePath()

            Case 1
                Adpcm_RecFileExport()

        End Select

    End Sub

End Class
