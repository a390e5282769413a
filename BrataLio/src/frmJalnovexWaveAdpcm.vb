Public Class frmJalnovexWaveAdpcm

End Class
